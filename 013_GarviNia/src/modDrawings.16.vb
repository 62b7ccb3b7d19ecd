' Draws the skirt part of a dress by placing named drawing symbols, all at the same point dpP0,
' through PlaceDrawingSymbolBP. GetDrawingLength is called first with the length and closure
' fields, and most symbol names are then a base name followed by sLength, so one style picks a
' different symbol for each length. The first pass picks symbols by the skirt style text, with
' nested choices by yoke, hemline sweep, gore count, tier count and waist fit. Later passes add
' princess seams for gored skirts, then kick and side box pleats, and finally the hem shape for
' some styles. All inputs and SymbolName are shared fields declared outside this procedure.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports System.Data.SqlServerCe

Partial Module modDrawings
    ''' <summary>
    ''' Works only through shared state: it reads udtStyle (numeric codes) and udtStyleText (display
    ''' texts) and overwrites SymbolName before each placement, so SymbolName is left holding the
    ''' last symbol placed.
    ''' </summary>
    Friend Sub GetDressWaistLengthSkirtDrawing()

        ' Must come first, because iLength and sLength are read in nearly every branch below;
        ' without it the symbol names would be built from whatever length was set earlier.
        Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Matches exact style texts. A text not listed places nothing in this pass but still
        ' reaches the pleat and hem passes further down.
        Select Case udtStyleText.LStyle

            Case "Draped"
                ' The waist fit text becomes a prefix, so a fit text of "Fitted" gives
                ' "FittedLowerSide", the same name the Slinky case uses as a literal.
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SideDrapeFront" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "A-Line"
                Call GetSkirtSideShapeDrawing()
                SymbolName = "WaistDart1R"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WaistDart1L"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' These four texts share the side shape. "Gored" is matched again in the second pass
            ' below, which adds its princess seams.
            Case "Classic", "Wrap", "Gathered", "Gored"
                Call GetSkirtSideShapeDrawing()
                ' The wrap shape depends on the numeric style code, not the text. Only code 18
                ' gets it, whichever of the four texts matched.
                If udtStyle.LStyle = 18 Then Call GetSkirtWrapShapeDrawing()

            Case "Trouser Pleats", "Pleated"
                Call GetSkirtSideShapeDrawing()
                SymbolName = "TrouserPleats1"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Box Pleats"
                SymbolName = "BoxPleats" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Circle"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CircleSkirt" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Yoked"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightHemShort"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Every yoke case sits over the straight short hem placed just above. Case 1 adds
                ' only the side shape; cases 2 to 7 add the waist-fit LowerSide symbol again plus
                ' a length-specific lower part. Any other code adds nothing more.
                Select Case udtStyle.LYoke

                    Case 1
                        Call GetSkirtSideShapeDrawing()

                    Case 2
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "DropGathered" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' The hemline sweep text is used directly as the symbol prefix, followed
                        ' by the length suffix.
                        SymbolName = udtStyleText.HemlineSweep & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' Branches on the numeric sweep code. Codes 1 and 3 draw princess seams
                        ' and code 2 draws the flared version; this numbering is reused in the
                        ' Gored pass below.
                        Select Case udtStyle.HemlineSweep

                            Case 1, 3
                                SymbolName = "Princess" & sLength
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' The extra panel seam is added only when NumGores is 2.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        SymbolName = "PrincessPanel" & sLength
                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                            Case 2
                                SymbolName = "DropFlaredPrincess" & sLength
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case 4
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "DropPleated" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 5
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "Handkerchief" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "SkirtExt" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 6
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "SideDrapeFront" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 7
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "CircleSkirt" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Knife Pleats"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "KnifePleats" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Slinky"
                SymbolName = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Slinky" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Inset Hem"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Straight" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Inset pleats code 1 adds a pleat symbol; code 2 adds princess seams, both the
                ' fixed short one and the length one. Other codes add only the straight skirt.
                Select Case udtStyle.InsetPleats

                    Case 1
                        SymbolName = "InsetPleats" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "PrincessShort"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "Princess" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Handkerchief"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Handkerchief" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' The extension symbol is added only for closure codes 4 and 5. Every other
                ' closure gets the handkerchief hem alone.
                If (udtStyle.LClosure = 4) Or (udtStyle.LClosure = 5) Then
                    SymbolName = "SkirtExt" & sLength
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Tiered"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The tier code maps to the drawn tier count plus two. For example, NumTiers = 2
                ' gives "FourTiered" followed by sLength. A code outside 1 to 3 leaves only the
                ' LowerSide symbol.
                Select Case udtStyle.NumTiers

                    Case 1
                        SymbolName = "ThreeTiered" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "FourTiered" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "FiveTiered" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Chevron"
                ' Chevron places no separate LowerSide symbol. The waist fit is built into the
                ' single name instead, so tier 1 gives "Chevron3", then the fit text, then
                ' sLength.
                Select Case udtStyle.NumTiers

                    Case 1
                        SymbolName = "Chevron3" & udtStyleText.WaistFit & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "Chevron4" & udtStyleText.WaistFit & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "Chevron5" & udtStyleText.WaistFit & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Asymmetrical"
                SymbolName = "Asymmetrical" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Flounced"
                ' Always uses the fitted lower side whatever the waist fit. The flounce text sits
                ' between the tier word and the length in the name below.
                SymbolName = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.NumTiers

                    Case 1
                        SymbolName = "ThreeTier" & udtStyleText.SkirtFlounce & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "FourTier" & udtStyleText.SkirtFlounce & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "FiveTier" & udtStyleText.SkirtFlounce & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Eight Panel"
                ' A single symbol covers the whole eight-panel skirt, named as waist fit text,
                ' "Panel", then length.
                SymbolName = udtStyleText.WaistFit & "Panel" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Scarf Hem"
                ' Chooses by the numeric waist fit code, not its text. Code 1 uses the plain scarf
                ' hem and code 2 the unfitted variant; any other code places nothing for this
                ' style.
                Select Case udtStyle.WaistFit

                    Case 1
                        SymbolName = "ScarfHem" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "ScarfHemUnfitted" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select
        End Select

        ' Second pass for princess seams. It only matters for "Gored", which already received its
        ' side shape in the first pass.
        Select Case udtStyleText.LStyle

            Case "Gored"
                Select Case udtStyle.HemlineSweep

                    ' Sweep codes 1 and 3 always place the fixed short princess seam and the
                    ' length-specific one together. With two gores, the panel seam is placed the
                    ' same way.
                    Case 1, 3
                        SymbolName = "PrincessShort"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Princess" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.NumGores
                            Case 2
                                SymbolName = "PrincessPanelShort"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanel" & sLength
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' For sweep code 2, the skirt and its hem are both named from the sweep text.
                    ' For example, a sweep text S and suffix L give "SL" and "SHemL".
                    Case 2

                        SymbolName = udtStyleText.HemlineSweep & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' Length code 1 uses the shared short princess seam. Any other length
                        ' builds a sweep-specific princess name with the suffix.
                        Select Case iLength
                            Case 1
                                SymbolName = "PrincessShort"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = udtStyleText.HemlineSweep & "Princess" & sLength
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                        Select Case udtStyle.NumGores
                            Case 2
                                SymbolName = udtStyleText.HemlineSweep & "PrincessPanel" & sLength
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

        End Select

        ' The kick pleat does not depend on the skirt style, so it can be added on top of any of
        ' the shapes above.
        If (udtStyle.FKickPleat) Then
            SymbolName = "KickPleat" & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
        End If

        ' Side box pleats depend on the length code. Codes 3 and 2 build the same names with the
        ' sLength suffix; code 1 uses fixed "Short" names; any other code adds nothing.
        If (udtStyle.SsBoxPleat) Then

            Select Case iLength

                Case 3
                    SymbolName = "SidePleat" & sLength
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' The princess and panel pleat lines are added only for the "Straight Gored"
                    ' text, which the first pass does not match.
                    Select Case udtStyleText.LStyle
                        Case "Straight Gored"
                            SymbolName = "SidePleatPrincess" & sLength
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanel" & sLength
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                    End Select

                Case 2
                    SymbolName = "SidePleat" & sLength
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyleText.LStyle
                        Case "Straight Gored"
                            SymbolName = "SidePleatPrincess" & sLength
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanel" & sLength
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                    End Select

                Case 1
                    SymbolName = "SidePleatShort"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' The short-length version follows the same rule: princess pleat for "Straight
                    ' Gored", plus the panel pleat when NumGores is 2.
                    Select Case udtStyleText.LStyle
                        Case "Straight Gored"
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

        ' The hem shape is drawn last, only for the listed style texts and for yokes 1 and 3;
        ' every other style keeps the hem drawn by its own symbols.
        Select Case udtStyleText.LStyle

            Case "Classic", "Gored", "A-Line", "Inset Hem", "Wrap", "Trouser Pleats", "Pleated"

                Select Case udtStyleText.UStyle
                    ' Under a "Wrap Dress" upper style, the hem shape is drawn only when HemShape
                    ' is 1. Every other upper style always gets it.
                    Case "Wrap Dress"
                        If (udtStyle.HemShape = 1) Then Call GetHemShapeDrawing()
                    Case Else
                        Call GetHemShapeDrawing()
                End Select

            ' Only yoke codes 1 and 3 take the separate hem shape. The other yoke codes place
            ' their own lower-part symbols in the first pass.
            Case "Yoked"
                Select Case udtStyle.LYoke

                    Case 1, 3
                        Call GetHemShapeDrawing()
                End Select

        End Select

    End Sub

End Module
