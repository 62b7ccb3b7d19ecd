' Builds the front-view line drawing of a skirt on the gsDrawFrontCAD canvas from the current
' style choices, then goes on to the back view. It reads style names from udtStyleText and numeric
' option codes from udtStyle. It turns them into symbol names, usually a fixed prefix with the
' length suffix sLength appended, and places each one at the shared point dpP0 through
' PlaceDrawingSymbolBP. The stages run in a fixed order: side shape, style details, front darts,
' closure and waistband, faced gathers, hem shape, box pleats, hemline treatment and pockets. The
' helper drawing routines share the module-level SymbolName, sLength and dpP0 with this method.
Option Strict Off
Option Explicit On

Imports System.Math
Imports CADEngineCameo.NET
Imports PLUSManaged
Partial Module modDrawings
        ''' <summary>
        ''' Each stage below picks its branch from the style text or a numeric code; a value that
        ''' matches no Case adds nothing at that stage and drawing continues with the next one.
        ''' </summary>
        Friend Sub GetSkirtDrawing()

            ' Every length-dependent symbol name below ends with sLength, so this call has to come
            ' before any symbol is placed; a name built with a missing suffix would not match any
            ' length-specific symbol.
            GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

            ' The canvas stays hidden while the symbols are placed and is shown again only once
            ' the whole front view is built, so partial drawings are not displayed.
            gsDrawFrontCAD.Visible = False
            ' Clearing first keeps symbols from a previously drawn style from staying under the
            ' new drawing, because every symbol is placed at the same point dpP0.
            gsDrawFrontCAD.ClearDrawing()

            'Draw skirt side shape
            Select Case udtStyleText.LStyle
                ' Only these nine styles get the general side shape here; most of the other styles
                ' place the "FittedLowerSide" symbol in the next stage, and Yoked gets the side
                ' shape there only when its yoke code is 1.
                Case "Classic", "Trouser Pleats", "Inset Panel", "Gathered", "Gored", "Jeans", "Pull On", "Hip Hugger", "A-Line"
                    GetSkirtSideShapeDrawing()
            End Select

            'Draw skirt style details
            Select Case udtStyleText.LStyle
                Case "Trouser Pleats"
                    SymbolName = "TrouserPleats1"
                    ' All symbols share the anchor dpP0, so the pieces line up only through that
                    ' common point and not through any offsets computed here.
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' With two front waist darts, a second pleat symbol is added on top of the
                    ' first one; any other count keeps only "TrouserPleats1".
                    Select Case udtStyle.NumFWaistDarts
                        Case 2
                            SymbolName = "TrouserPleats2"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Box Pleats"
                    ' The symbol name is the literal prefix followed directly by the length
                    ' suffix, so a "BoxPleats" symbol has to exist for each suffix that
                    ' GetDrawingLength can produce.
                    SymbolName = "BoxPleats" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Circle"
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "CircleSkirt" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' Only closure code 4 adds the skirt extension for a circle skirt; the closure
                    ' stage further down has no Case for code 4, so this is the only place that
                    ' code draws anything for this style.
                    Select Case udtStyle.LClosure
                        Case 4
                            SymbolName = "SkirtExt" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Yoked"
                    ' Every yoked skirt gets the short straight hem piece; the yoke code then
                    ' decides what is drawn below it, and a yoke code outside 1 to 7 leaves only
                    ' this piece.
                    SymbolName = "StraightHemShort"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.LYoke

                        Case 1 'STRAIGHT OR GORED

                            ' Yoke code 1 reuses the general side shape instead of
                            ' "FittedLowerSide", which fits the hem-shape stage later drawing the
                            ' hem only for the "Straight" and "Gored" yoke texts.
                            GetSkirtSideShapeDrawing()

                        Case 2 'DROP GATHERED

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "DropGathered" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 3 'SWEEP

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' The sweep symbol name starts with the hemline sweep style text
                            ' rather than a fixed prefix, so the name depends on both the sweep
                            ' text and the length suffix.
                            SymbolName = udtStyleText.HemlineSweep & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            ' The numeric sweep code picks the seam lines: codes 1 and 3 draw
                            ' princess seams, with the extra panel seam when NumGores is 2, while
                            ' code 2 draws the drop-flared princess lines instead.
                            Select Case udtStyle.HemlineSweep

                                Case 1, 3

                                    SymbolName = "Princess" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Select Case udtStyle.NumGores
                                        Case 2
                                            SymbolName = "PrincessPanel" & sLength
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select

                                Case 2

                                    SymbolName = "DropFlaredPrincess" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                        Case 4 'PLEATED

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "DropPleated" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 5 'HANKERCHIEF

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Handkerchief" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            ' In this yoke branch the skirt extension is placed without looking at
                            ' the closure code, unlike the Handkerchief style below, which adds it
                            ' only for closure codes 4 and 5.
                            SymbolName = "SkirtExt" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 6 'SIDE DRAPE

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SideDrapeFront" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 7 'CIRCLE

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "CircleSkirt" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case "Knife Pleats"
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "KnifePleats" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Slinky"
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Slinky" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Inset Panel"
                    SymbolName = "InsetPanel"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Inset Hem"
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Straight" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' InsetPleats 1 draws pleats in the inset; 2 draws short and full-length
                    ' princess lines instead; any other value adds nothing past the straight lower
                    ' part.
                    Select Case udtStyle.InsetPleats
                        Case 1
                            SymbolName = "InsetPleats" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Princess" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Handkerchief"
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Handkerchief" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' VB's Or evaluates both comparisons here, which does no harm because both
                    ' only read a field.
                    If (udtStyle.LClosure = 4) Or (udtStyle.LClosure = 5) Then
                        SymbolName = "SkirtExt" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If

                Case "Tiered"
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' The tier code is two less than the drawn tier count: 1 selects
                    ' "ThreeTiered", 2 "FourTiered" and 3 "FiveTiered"; any other value leaves
                    ' only the fitted lower side.
                    Select Case udtStyle.NumTiers
                        Case 1
                            SymbolName = "ThreeTiered" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "FourTiered" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "FiveTiered" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Paper Bag"
                    SymbolName = "PaperBag" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Asymmetrical"
                    SymbolName = "Asymmetrical" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Eight Panel"
                    ' The panel symbol name starts with the waist-fit text, so each waist fit
                    ' needs its own panel symbol for each length.
                    SymbolName = udtStyleText.WaistFit & "Panel" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Flounced"
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' Same mapping as Tiered, with the flounce style text inserted between the
                    ' tier prefix and the length suffix, e.g. NumTiers 2 gives "FourTier" +
                    ' flounce text + sLength.
                    Select Case udtStyle.NumTiers
                        Case 1
                            SymbolName = "ThreeTier" & udtStyleText.SkirtFlounce & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "FourTier" & udtStyleText.SkirtFlounce & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "FiveTier" & udtStyleText.SkirtFlounce & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Sarong"
                    SymbolName = "Sarong" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Chevron"
                    ' Chevron places no lower side piece, and a tier code outside 1 to 3 draws no
                    ' chevron symbol at all.
                    Select Case udtStyle.NumTiers
                        Case 1
                            SymbolName = "Chevron3" & udtStyleText.WaistFit & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "Chevron4" & udtStyleText.WaistFit & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "Chevron5" & udtStyleText.WaistFit & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Side Button"
                    SymbolName = "SideButton" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Scarf Hem"
                    SymbolName = "ScarfHem" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

            End Select

            'Draw Front Torso Darts
            Select Case udtStyleText.LStyle
                Case "Classic", "Yoked", "Inset Hem", "Flounced", "Scarf Hem"
                    ' The skip applies to all five listed styles, so HemlineSweep 2 suppresses the
                    ' darts even for a Classic skirt whose sweep field still holds 2; waist code 9
                    ' skips them as well. The jump lands right after this Select, so only the dart
                    ' call is bypassed and the rest of the drawing still runs.
                    If (udtStyle.LWaist = 9) Or (udtStyle.HemlineSweep = 2) Then GoTo SkipFrontTorsoDarts
                    GetFrontTorsoDartsDrawing(False, True)
                Case "A-Line"
                    ' A-Line draws its darts as two fixed symbols, one per side, rather than
                    ' through GetFrontTorsoDartsDrawing.
                    SymbolName = "WaistDart1R"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "WaistDart1L"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "Gored"

                    ' For Gored skirts the princess lines take the place of darts: sweep code 2
                    ' uses names prefixed with the sweep text and no short pieces, and every other
                    ' code draws short plus full-length princess lines.
                    Select Case udtStyle.HemlineSweep

                        Case 2

                            SymbolName = udtStyleText.HemlineSweep & "Princess" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = udtStyleText.HemlineSweep & "PrincessPanel" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case Else

                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Princess" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            ' The second gore pair needs both a short and a full-length panel
                            ' seam, mirroring the two princess pieces placed just above.
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "PrincessPanelShort"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "PrincessPanel" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select

            End Select

SkipFrontTorsoDarts:

            'Draw Waistband Closure
            Select Case udtStyleText.LStyle
                ' Sarong and Paper Bag get no closure or waistband symbols at all from this
                ' section.
                Case "Sarong", "Paper Bag"

                Case "Knife Pleats", "Slinky"
                    ' Knife Pleats and Slinky choose their closure from the waist code; waist code
                    ' 4 is not in the first list here, unlike in the general branch, so it draws
                    ' nothing for these two styles.
                    Select Case udtStyle.LWaist
                        Case 1, 6, 8
                            ' The zipper-and-button symbol is placed only for closure code 3, and
                            ' only before the waistband, which these waist codes always get.
                            Select Case udtStyle.LClosure
                                Case 3
                                    SymbolName = "ZipperButton"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "Waistband"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            If udtStyle.BeltLoops = True Then
                                SymbolName = "BeltLoops"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 2, 9
                            SymbolName = "FacingWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Waist code 10 draws only the curved waistband; any waist code not listed
                        ' leaves these styles without a waistband.
                        Case 10

                            SymbolName = "CurvedWaistband"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case Else

                    Dim iClosure As Integer
                    ' The closure code is copied once, but the nested branches below still read
                    ' udtStyle.LClosure directly, so both must refer to the same value.
                    iClosure = udtStyle.LClosure

                    ' Closure codes without a Case, such as 4, place no closure symbol here,
                    ' though the waistband below is still drawn.
                    Select Case iClosure

                        Case 1 'SNGL BTN

                            Select Case udtStyleText.LStyle
                                ' Jeans and Hip Hugger use the lower "Hip" variants of each
                                ' closure symbol because these styles sit lower than the others.
                                Case "Jeans", "Hip Hugger"

                                    ' Waist codes 5 and 7 fall into empty Cases and, like any
                                    ' unlisted code, add no button; the length-specific hip symbol
                                    ' below is placed in every case.
                                    Select Case udtStyle.LWaist
                                        Case 1, 4, 6, 8
                                            SymbolName = "HipZipperButton"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5

                                        Case 7

                                    End Select
                                    SymbolName = "SngHip" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    ' The short piece is placed for every waist code, and the
                                    ' full-length "Sng" symbol is placed after the button choice.
                                    SymbolName = "SngShort"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Select Case udtStyle.LWaist
                                        Case 1, 4, 6, 8
                                            SymbolName = "SngButton"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5
                                            SymbolName = "HighWaistButton"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select

                                    SymbolName = "Sng" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                        Case 2 'WRAP

                            ' Closure code 2 hands the whole closure to GetSkirtWrapShapeDrawing;
                            ' no other closure symbol is placed here for it.
                            GetSkirtWrapShapeDrawing()

                        Case 9, 10 'BTN FLY OR FLY FRNT

                            Select Case udtStyleText.LStyle

                                Case "Jeans", "Hip Hugger"

                                    SymbolName = "HipSkirtExt" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "HipHuggerFlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    ' Codes 9 and 10 share the fly-front drawing, and code 10 only
                                    ' adds the button-fly symbol on top of it.
                                    If udtStyle.LClosure = 10 Then
                                        SymbolName = "HipHuggerButtonFly"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                    ' The top fastener depends on the waist: codes 1, 4, 6 and 8
                                    ' get the zipper button, 5 gets the high-waist zipper, and any
                                    ' other code gets neither.
                                    Select Case udtStyle.LWaist
                                        Case 1, 4, 6, 8
                                            SymbolName = "HipZipperButton"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5
                                            SymbolName = "HighWaistZipper"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select

                                Case Else

                                    SymbolName = "FlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    If udtStyle.LClosure = 10 Then
                                        SymbolName = "ButtonFly"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                    Select Case udtStyle.LWaist
                                        Case 1, 4, 6, 8
                                            SymbolName = "ZipperButton"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5
                                            SymbolName = "HighWaistFlyFront"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select

                                    ' Outside Jeans and Hip Hugger the skirt extension is placed
                                    ' last in this branch, after the fly and waist fastener
                                    ' symbols.
                                    SymbolName = "SkirtExt" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                        Case 5 'SIDE ZIP

                            Select Case udtStyleText.LStyle

                                Case "Jeans", "Hip Hugger"

                                    SymbolName = "HipHuggerSideZipper"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                ' Scarf Hem has its own side-zipper symbol, and its check comes
                                ' before the waist-based choice in Case Else, so its waist code
                                ' does not affect which zipper is drawn.
                                Case "Scarf Hem"

                                    SymbolName = "ScarfHemSideZipper"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    ' Among the other styles, only waist code 5 gets the
                                    ' high-waist side zipper; every other waist code uses the
                                    ' plain side zipper.
                                    If udtStyle.LWaist = 5 Then
                                        SymbolName = "HighWaistSideZipper"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Else
                                        SymbolName = "SideZipper"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                            End Select

                        Case 3 'ZIP

                            Select Case udtStyleText.LStyle

                                Case "Jeans", "Hip Hugger"

                                    Select Case udtStyle.LWaist
                                        Case 1, 4, 6, 8
                                            SymbolName = "HipZipperButton"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5
                                            SymbolName = "HighWaistZipper"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select

                                    SymbolName = "ZipHip" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    ' The plain zip reuses the single-button symbol for regular
                                    ' waistbands, and the high-waist zipper for waist code 5,
                                    ' before placing the full-length zip line.
                                    Select Case udtStyle.LWaist
                                        Case 1, 4, 6, 8
                                            SymbolName = "SngButton"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5
                                            SymbolName = "HighWaistZipper"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select

                                    SymbolName = "Zip" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                    'Draw Waistband
                    Select Case udtStyle.LWaist
                        Case 1, 4, 6, 8
                            Select Case udtStyleText.LStyle
                                Case "Jeans", "Hip Hugger"
                                    SymbolName = "HipHuggerWaistband"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    ' Belt loops are drawn only as an addition to a regular
                                    ' waistband, so the flag does nothing for facings, elastic,
                                    ' curved or high waists in this branch.
                                    If udtStyle.BeltLoops = True Then
                                        SymbolName = "HipHuggerBeltLoops"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                Case Else
                                    SymbolName = "Waistband"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    If udtStyle.BeltLoops = True Then
                                        SymbolName = "BeltLoops"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                            End Select
                        Case 2
                            Select Case udtStyleText.LStyle
                                Case "Jeans", "Hip Hugger"
                                    SymbolName = "HipHuggerFacingWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "FacingWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 3, 7 'ELASTIC OR SELF FABRIC ELASTIC

                            Select Case udtStyleText.LStyle
                                Case "Jeans", "Hip Hugger"
                                    SymbolName = "HipHuggerElasticWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "ElasticWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    ' Gathered skirts skip the extra gathers symbol; every other
                                    ' style adds one named after its waist-fit text followed by
                                    ' "Gathers".
                                    Select Case udtStyleText.LStyle
                                        Case "Gathered"
                                        Case Else
                                            SymbolName = udtStyleText.WaistFit & "Gathers"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        Case 5
                            SymbolName = "HighWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            ' Only closure code 1 adds the high-waist button on the high waist;
                            ' other closures rely on what the closure stage placed.
                            Select Case udtStyle.LClosure
                                Case 1
                                    SymbolName = "HighWaistButton"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 9 'YOKED WAIST HALF & YOKE FLY

                            ' Closure codes 9 and 10 switch the yoked waist to its fly-front
                            ' version; every yoked waist also gets the facing.
                            Select Case udtStyle.LClosure

                                Case 9, 10

                                    SymbolName = "FacingWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "YokedWaistFlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "FacingWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "YokedWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                        Case 10
                            Select Case udtStyleText.LStyle
                                Case "Jeans", "Hip Hugger"
                                    SymbolName = "HipHuggerCurvedWaistband"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "CurvedWaistband"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        ' Waist code 11 draws the same facing as code 2, and the faced-gathers
                        ' stage below then adds the gathers on top.
                        Case 11
                            Select Case udtStyleText.LStyle
                                Case "Jeans", "Hip Hugger"
                                    SymbolName = "HipHuggerFacingWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "FacingWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select

            End Select

            'Draw Faced Gathers
            Select Case udtStyle.LWaist
                Case 8, 11

                    SymbolName = "FacedGathers"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

            End Select

            'Draw the hem side shape
            Select Case udtStyleText.LStyle
                Case "Classic", "Trouser Pleats", "Gored", "Jeans", "Pull On", "Hip Hugger", "A-Line", "Inset Hem", "Inset Panel", "Yoked"
                    ' The inner Select only separates Classic and Yoked from the others; every
                    ' listed style except Yoked always gets the hem shape.
                    Select Case udtStyleText.LStyle
                        Case "Trouser Pleats", "Gored", "Jeans", "Pull On", "Hip Hugger", "A-Line", "Inset Hem", "Inset Panel"

                            GetHemShapeDrawing()

                        Case "Classic"

                            GetHemShapeDrawing()

                        Case "Yoked"

                            ' The yoke text is checked here instead of the numeric yoke code, so
                            ' the hem shape depends on udtStyleText.LYoke being "Straight" or
                            ' "Gored".
                            Select Case udtStyleText.LYoke
                                Case "Straight", "Gored"
                                    GetHemShapeDrawing()
                            End Select
                    End Select
            End Select

            ' Any one of the three pleat flags is enough to draw the front box pleat; Or evaluates
            ' all three, which is harmless because each is only a read.
            If udtStyle.CFBoxPleat = True Or udtStyle.FKickPleat = True Or udtStyle.SsBoxPleat = True Then GetFrontBoxPleatDrawing()

            'Draw the hemline treatment
            If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatment()

            'Draw pockets
            GetPantsPocketDrawing()

            ' Deselecting before the canvas is shown means the finished view appears with no
            ' selected entities.
            gsDrawFrontCAD.DeSelectAll()

            gsDrawFrontCAD.Visible = True
            ' The zoom runs only after every symbol is on the canvas, so the view is fitted to the
            ' complete front drawing.
            gsDrawFrontCAD.ZoomAllTool()

            ' The back view is produced only after the front is finished and shown, and it reuses
            ' the module state that was set up here.
            GetSkirtBackDrawing()

        End Sub

    End Module
