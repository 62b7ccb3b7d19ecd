' Builds the back view of a garment on the gsDrawBackCAD canvas by choosing named drawing symbols
' from the chosen style and its options and placing each one at the point dpP0 through
' PlaceBackDrawingSymbolBP. The canvas is hidden and cleared, length values are gathered, the
' armhole is drawn, and then a large style switch places the symbols peculiar to each style.
' Shared parts follow in a fixed order: darts, side and hem shape, neckline, sleeves, pleats,
' yoke, and then either a train or a hemline treatment. All choices are read from the shared
' udtStyle and udtStyleText records, and the symbol name passes through the shared SymbolName
' variable.
Option Strict Off
Option Explicit On

Partial Module modDrawingsBack

    ''' <summary>
    ''' Each run redraws the whole back view from scratch, so it can be called again whenever a
    ''' style option changes without leaving earlier symbols behind.
    ''' </summary>
    Friend Sub GetSheathBackDrawing()
        ' The canvas stays hidden while symbols are placed and is shown again only after the last
        ' one, at the end of this method.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' The code below relies on iLength and sLength as they stand after this call, since many
        ' symbol names end in sLength and the Camisole branch switches on iLength.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        GetArmholeStyleBackDrawing()


        ' Symbol names are built by joining text with no separator, so with HemlineSweep "A" and
        ' sLength "B" the Tent branch asks for "UnfittedAB" and then "AHemB". Styles not listed
        ' here place no style-specific symbols and go straight on to the shared parts below.
        Select Case udtStyleText.UStyle

            Case "Tent"
                SymbolName = "UnfittedFlaredUpperSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "UnfittedFlaredLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Unfitted" & udtStyleText.HemlineSweep & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Jumper"
                ' Collar styles 19 and 20 swap the plain Jumper symbol for the sailor variant;
                ' every other collar value uses "Jumper".
                Select Case udtStyle.CollarStyle
                    Case 19, 20
                        SymbolName = "SleevelessBSailor"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Jumper"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Dolman"
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kimono"
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Belted"

                SymbolName = "BeltedTieBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FittedUpperSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = udtStyleText.HemlineSweep & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Caftan"
                SymbolName = "Caftan" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Strapped"
                SymbolName = "ClassicLowerArm"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WideStraps"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Bias Cut Slip"
                SymbolName = "BiasCutUnfitted"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Straps"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "One Shoulder"
                SymbolName = "OneShoulderBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' When SleeveStyle is 27 the arm symbols are left out and only the one-shoulder
                ' back is placed.
                If udtStyle.SleeveStyle <> 27 Then
                    SymbolName = "ClassicUpperArmL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicLowerArmL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Wrap Dress"
                SymbolName = "FittedUpperSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The fitted lower side is drawn only without a train, because a train is drawn
                ' separately near the end of this method.
                If udtStyle.TrainStyle = 0 Then
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                SymbolName = "FittedWaistline"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WrapDressBackBelt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Asian"
                SymbolName = "ClassicShoulder"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.SleeveStyle <> 27 Then
                    SymbolName = "ClassicUpperArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicLowerArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Camisole"

                ' FNeckline values other than 1 and 3 place nothing in this block. With 1,
                ' CamisoleBack appears only when CasingStyle is 0; with 3, it is placed before the
                ' casing check, so it appears for either casing value.
                Select Case udtStyle.FNeckline
                    Case 1
                        Select Case udtStyle.CasingStyle
                            Case 0
                                SymbolName = "CamisoleBack"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.WaistFit & "UpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 1
                                ' With a casing the lower side is always the fitted one, whatever
                                ' WaistFit holds, while the upper side still follows WaistFit.
                                SymbolName = "WaistlineCasing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.WaistFit & "UpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case 3
                        SymbolName = "CamisoleBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.CasingStyle
                            Case 0
                                SymbolName = udtStyleText.WaistFit & "UpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 1
                                SymbolName = "WaistlineCasing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.WaistFit & "UpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                End Select

                ' Only lengths 2 and 3 add the hemline sweep and hem symbols; any other iLength
                ' leaves the camisole without them.
                Select Case iLength
                    Case 2, 3
                        SymbolName = udtStyleText.HemlineSweep & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Side Placket"
                SymbolName = "SsPlacketUpperSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SsPlacketLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SsPlacket" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Slant Seam"
                SymbolName = "SlantSeam" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHem" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kimono Robe"
                SymbolName = "KimonoRobe" & sLength & "Back"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' Darts, side shape and neckline are chosen by separate style lists, so adding a new style
        ' means checking it against each list as well as the first switch.
        Select Case udtStyleText.UStyle

            Case "Classic", "Off Shoulder", "Belted", "Casual", "Sleeveless", "Tee Shirt", "Yoked", "Jumper", "Sundress", "Halter", "Tie Top", "Dolman", "Raglan", "Kimono", "Strapped", "Strapless", "One Shoulder", "Asian", "Wrap Dress", "Side Placket"
                GetBackDartsDrawing()
        End Select
        ' An FDarts value of 11 suppresses both side shape and hem shape for every style, even
        ' those in the list below.
        If udtStyle.FDarts <> 11 Then
            Select Case udtStyleText.UStyle

                Case "Classic", "Sleeveless", "Tee Shirt", "Yoked", "Casual", "Tank", "Jumper", "Oversized", "Sundress", "Halter", "Dolman", "Kimono", "Raglan", "Peasant", "Wrap Dress", "Tie Top", "Strapless", "One Shoulder", "Criss Cross", "Bias Cut Slip", "Off Shoulder", "Strapped", "Asian", "Pleated", "Inset Yoke", "Side Placket"
                    GetSideShapeBackDrawing()
                    ' Hem shape is skipped when a train is present, matching the train drawing
                    ' further down.
                    If udtStyle.TrainStyle = 0 Then GetHemShapeBackDrawing()
            End Select
        End If

        Select Case udtStyleText.UStyle
            ' Strapless places its own back and closure symbols: BClosure 3 and 1 choose different
            ' back symbols, other values add none, and then a neckline extension follows instead
            ' of the generic neckline.
            Case "Strapless"
                SymbolName = "StraplessBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraplessBackPrincess"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.BClosure
                    Case 3
                        SymbolName = "StraplessSngBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "StraplessZipBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                GetNecklineExtensionBackDrawing()
            Case "Halter"
                GetHalterNecklineBackDrawing()

            ' These four styles get no neckline drawing at all; the empty case keeps them out of
            ' the Case Else below.
            Case "Bias Cut Slip", "Peasant", "One Shoulder", "Kimono Robe"

            Case Else
                GetNecklineBackDrawing()

        End Select

        ' A SleeveStyle of 0 means no sleeve is drawn; Kimono Robe never gets one from here, even
        ' with a non-zero value.
        If udtStyle.SleeveStyle > 0 Then

            Select Case udtStyleText.UStyle

                Case "Kimono Robe"

                Case Else

                    GetSleeveBackDrawing()

            End Select

        End If

        ' Any one of the three pleat flags is enough, and the single call handles them together,
        ' so it runs only once however many flags are set.
        If udtStyle.CbBoxPleat Or udtStyle.BKickPleat Or udtStyle.SsBoxPleat Then GetBackBoxPleatDrawing()

        If udtStyle.BYoke Then GetYokeBackDrawing()

        ' A train and a hemline treatment are never both drawn: the train wins, and the treatment
        ' is tried only when TrainStyle is 0.
        If udtStyle.TrainStyle > 0 Then
            GetSkirtTrainBackDrawing()
        Else
            If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing()
        End If

        ' Selection is cleared before the canvas is shown, and zooming runs last so the view fits
        ' all symbols placed above.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
