' Builds the back-view CAD drawing for pants and lehenga skirts by placing named symbols at dpP0
' on gsDrawBackCAD. Each symbol name is put together from style text fields and a length word.
' GetDrawingLength turns garment type, finished length, knee depth and side seam into a numeric
' length class plus length, leg and closure words, and writes them back through ByRef arguments.
' GetSkirtSideShapeBackDrawing always calls it first, and GetPMB08PantsBackDrawings calls it only
' for Lehenga Skirt, before building names from sLength. GetPMB08PantsBackDrawings draws in a
' fixed order (body outline, hem, waist, then pockets), reading the shared records udtStyle,
' udtStyleText and udtSetting and giGarmentType rather than taking parameters.
Partial Module modDrawingsBack

    Friend Sub GetPMB08PantsBackDrawings()

        ' The canvas stays hidden while it is cleared and every symbol is placed, and is only
        ' shown and zoomed at the end of the method.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' Sets the default length word for the pants branches: iLength 4 gives Capri and any other
        ' value gives Ankle. The Lehenga Skirt branch replaces it below.
        Select Case iLength
            Case 4
                sLength = "Capri"
            Case Else
                sLength = "Ankle"
        End Select

        ' The first pass places the main outline for the upper-style name. A style not listed here
        ' places nothing in this pass.
        Select Case udtStyleText.UStyle
            Case "Lehenga Skirt"
                ' Rewrites iLength and sLength through ByRef, so for skirts sLength becomes Long,
                ' Knee or Short (or a pant length word for garment types 5 and 6), replacing the
                ' Capri/Ankle set above.
                GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

                Select Case udtStyleText.LStyle

                    Case "Classic"
                        SymbolName = "FittedLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' String.Empty adds nothing to the name, so a sweep text S with sLength
                        ' Long gives the symbol SLong.
                        SymbolName = udtStyleText.HemlineSweep + String.Empty + sLength : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 3
                                SymbolName = udtStyleText.HemlineSweep + sLength : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case "Gathered"
                        SymbolName = "FittedLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The gathered name joins the sweep text, the style word and the length,
                        ' so sweep S with Knee gives SGatheredKnee.
                        SymbolName = udtStyleText.HemlineSweep + udtStyleText.LStyle + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case "Gored"
                        SymbolName = "FittedLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = udtStyleText.HemlineSweep + String.Empty + sLength : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 3
                                SymbolName = udtStyleText.HemlineSweep + sLength : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' The numeric sweep code 2 adds sweep-prefixed princess seam and panel
                        ' lines, but only for iLength 2 or 3. Any other sweep code places the
                        ' unprefixed Short pieces and the length-specific princess pieces whatever
                        ' iLength is.
                        Select Case udtStyle.HemlineSweep
                            Case 2

                                Select Case iLength
                                    Case 2, 3
                                        SymbolName = udtStyleText.HemlineSweep + "Princess" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = udtStyleText.HemlineSweep + "PrincessPanel" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Else

                                SymbolName = "PrincessShort" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Princess" + sLength : PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "PrincessPanelShort" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanel" + sLength : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case iLength
                                    Case 3
                                        SymbolName = "Princess" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                Select Case iLength
                                    Case 3
                                        SymbolName = "PrincessPanel" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select

                    Case "Circle"
                        SymbolName = "FittedLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The name is the LStyle text, then Skirt, then the length, so Circle with
                        ' Long becomes CircleSkirtLong.
                        SymbolName = udtStyleText.LStyle + "Skirt" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "Handkerchief"
                        SymbolName = "FittedLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Handkerchief" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "Panel"
                        ' Panel is the only lehenga style here that places no separate
                        ' FittedLowerSide symbol.
                        SymbolName = "FittedPanel" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Afghan Pants"
                SymbolName = "AfghanPantBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Churidaar, Leggings and Slim Harem share the FittedLowerSide, PantCrotch and
            ' BackCrotch base before their own leg pieces.
            Case "Churidaar Pants"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ChuridaarPant"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Dhoti Pants"
                SymbolName = "DhotiPantBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Harem Pants"
                SymbolName = "HaremPant"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Leggings"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Leggings choose the leg piece from iLength directly, not from sLength: 4 gives
                ' SlimCapri and anything else gives SlimAnkle.
                Select Case iLength
                    Case 4
                        SymbolName = "SlimCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SlimAnkle"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Patiala Pants"
                SymbolName = "InduPant"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Pegged Harem Pants"
                SymbolName = "PeggedHaremPant"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Salwaar Pants"
                SymbolName = "SalwaarPant"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Slim Harem Pants places its SlimHemAnkle hem in this pass, because the hem pass
            ' below has no case for this style.
            Case "Slim Harem Pants"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SlimAnkle"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SlimHaremBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SlimHemAnkle"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Tulip Pants"
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "TulipPantBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Wrap Over Pants"
                SymbolName = "WrapOverPantBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Yoked Harem Pants"
                SymbolName = "YokedHaremPant"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' The second pass adds hem details after the outlines. Dhoti, Tulip and Slim Harem pants,
        ' and lehenga styles other than Classic, Gored and Gathered, get nothing here.
        Select Case udtStyleText.UStyle
            Case "Lehenga Skirt"
                Select Case udtStyleText.LStyle
                    Case "Classic", "Gored"
                        Call GetHemShapeBackDrawing()
                        ' A HemlineTreatment of 0 means no treatment symbol is drawn, and any
                        ' positive code draws one.
                        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing()
                    Case "Gathered"
                        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing()
                End Select
            Case "Churidaar Pants", "Leggings", "Patiala Pants"
                ' A PantsHemline code above 0 uses its text to build a right and left pair, so
                ' text T gives SlimTAnkleR and SlimTAnkleL. A code of 0 or less falls back to the
                ' plain SlimHemAnkle.
                If udtStyle.PantsHemline > 0 Then
                    SymbolName = "Slim" + udtStyleText.PantsHemline + "AnkleR"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Slim" + udtStyleText.PantsHemline + "AnkleL"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "SlimHemAnkle"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Afghan Pants", "Harem Pants", "Pegged Harem Pants", "Salwaar Pants", "Wrap Over Pants", "Yoked Harem Pants"
                If udtStyle.PantsHemline > 0 Then
                    ' Hemline text T gives PMB08PantT. Without a hemline code, the generic
                    ' PMB08PantHem is placed instead.
                    SymbolName = "PMB08Pant" + udtStyleText.PantsHemline
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "PMB08PantHem"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
        End Select

        ' The third pass draws the back waist finish from the lower waist code. Codes other than
        ' 1, 3, 12 and 15 add no waist symbol.
        Select Case udtStyle.LWaist
            Case 1 'Fitted
                SymbolName = "Waistband"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 15
                SymbolName = "PlacketTieBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 3 'Elastic
                Select Case udtStyleText.UStyle
                    ' This branch is empty, so Dhoti Pants with an elastic waist get neither the
                    ' elastic nor the gathers symbol.
                    Case "Dhoti Pants"
                    Case Else
                        SymbolName = "ElasticWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The gathers symbol is named by the waist-fit text, so fit text F gives
                        ' FGathers.
                        SymbolName = udtStyleText.WaistFit + "Gathers"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 12
                SymbolName = "DrawstringWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = udtStyleText.WaistFit + "Gathers"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
        ' Pockets are placed last, after the outline, hem and waist symbols.
        GetPantsPocketBackDrawing()

        ' Clears any selection left by placement before the canvas is shown again, and ZoomAllTool
        ' runs only after it is visible.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Places the back side seam and hem shape for a skirt, refreshing the length words first so
    ''' the names below use the current length. Garment type 8 always uses the Fitted waist prefix,
    ''' and other types use the style's waist-fit text, so fit text Fitted gives FittedLowerSide.
    ''' </summary>
    Friend Sub GetSkirtSideShapeBackDrawing()
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        Select Case giGarmentType
            Case 8 : sWaistFit = "Fitted"
            Case Else : sWaistFit = udtStyleText.WaistFit
        End Select
        Select Case udtStyleText.LStyle
            Case "Gathered"
                ' The waist-side piece is added only for the numeric sweep codes 1 and 3. Other
                ' sweep codes draw the gathered hem alone.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3 : SymbolName = sWaistFit + "LowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                SymbolName = udtStyleText.HemlineSweep + "Gathered" + sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' A-Line ignores the sweep text and always uses the Flared hem shape for its length.
            Case "A-Line"
                SymbolName = "Flared" + sLength : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = sWaistFit + "LowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' These styles replace the waist-fit side piece with HipHuggerHipCurve.
            Case "Jeans", "Hip Hugger"
                SymbolName = udtStyleText.HemlineSweep + sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "HipHuggerHipCurve"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                SymbolName = udtStyleText.HemlineSweep + sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = sWaistFit + "LowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Works out the length class and the length, pant-leg, closure and back-closure words for the
    ''' current garment, and writes them back through ByRef arguments. iLength ends as 1, 2 or 3, or
    ''' 0 for garment type 20 styles that are not listed. Where a Select has no matching case, the
    ''' argument keeps the value the caller passed.
    ''' </summary>
    Friend Sub GetDrawingLength(ByRef iLength As Integer, ByRef sLength As String, ByRef sPantLeg As String,
                                ByRef sClosure As String, ByRef sBClosure As String)

        Select Case giGarmentType
            Case 20
                Select Case udtStyleText.UStyle
                    Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder",
                         "Kameez Tunic", "Lehenga Skirt", "Anarkali", "Kurti"
                        ' For example, KneeDepth 22 and FinLength 28 give 28 > 27, so iLength is
                        ' 3, while FinLength 27 gives 2.
                        If udtSetting.FinLength > udtSetting.KneeDepth + 5 Then iLength = 3 Else iLength = 2
                    Case Else : iLength = 0
                End Select
            Case 3, 8, 16, 18, 19
                ' With InterfaceStyle 1 the length comes from the chosen skirt length option
                ' rather than from measurements: options 4 and 5 give 3, and all others give 2.
                If udtGlobal.InterfaceStyle = 1 Then
                    Select Case udtStyle.SkirtLenOption
                        Case 4, 5
                            iLength = 3
                        Case Else
                            iLength = 2
                    End Select
                Else
                    If udtSetting.FinLength > udtSetting.KneeDepth + 5 Then iLength = 3 Else iLength = 2
                End If
            Case 4, 7 'These garments are mostly of Knee and Midi length
                If udtGlobal.InterfaceStyle = 1 Then
                    ' Sheath option codes outside 1 to 5 leave iLength unchanged.
                    Select Case udtStyle.SheathLenOption
                        Case 1, 2
                            iLength = 1
                        Case 3
                            iLength = 2
                        Case 4, 5
                            iLength = 3
                    End Select
                Else
                    ' The threshold equals the midpoint between KneeDepth and gdSideseam. For
                    ' example, side seam 40 and knee 22 give 31, so FinLength 35 gives 3,
                    ' FinLength 25 gives 2 and FinLength 20 gives 1.
                    If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                        iLength = 3
                    ElseIf udtSetting.FinLength >= udtSetting.KneeDepth _
                                And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                        iLength = 2
                    Else
                        iLength = 1
                    End If
                End If
            Case 2, 5
                iLength = 1
            Case Else
                ' Every garment type not handled above uses the same midpoint rule.
                If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                    iLength = 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth _
                            And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                    iLength = 2
                Else
                    iLength = 1
                End If
        End Select

        Select Case giGarmentType
            Case 5, 6
                ' Garment types 5 and 6 name the length from the pant length option rather than
                ' from iLength. Codes outside 1 to 5 leave sLength as it was passed.
                Select Case udtStyle.PantLenOption
                    Case 1 : sLength = "Shorts"
                    Case 2 : sLength = "Bermuda"
                    Case 3 : sLength = "Knee"
                    Case 4 : sLength = "Capri"
                    Case 5 : sLength = "Ankle"
                End Select
            Case Else
                ' iLength 0 and iLength 1 both give Short.
                Select Case iLength
                    Case 3 : sLength = "Long"
                    Case 2 : sLength = "Knee"
                    Case Else : sLength = "Short"
                End Select
        End Select

        ' Leg style codes outside 1 to 5 leave sPantLeg unchanged.
        Select Case udtStyle.PantLegStyle
            Case 2 : sPantLeg = "Tapered"
            Case 1 : sPantLeg = "Slim"
            Case 4 : sPantLeg = "Straight"
            Case 3 : sPantLeg = "Flared"
            Case 5 : sPantLeg = "BootCut"
        End Select

        ' Codes 0, 5 and 15 all map to Back, and codes 11 and 14 clear the word. Any other code
        ' leaves sClosure unchanged.
        Select Case udtStyle.UClosure

            Case 1
                sClosure = "Sng"
            Case 2
                sClosure = "Dbl"
            Case 3
                sClosure = "Zip"
            Case 15
                sClosure = "Back"
            Case 8
                sClosure = "Bp"
            Case 7
                sClosure = "Hid"
            Case 5, 0
                sClosure = "Back"
            Case 12
                sClosure = "Dia"
            Case 13
                sClosure = "Surplice"
            Case 14
                sClosure = String.Empty
            Case 11
                sClosure = String.Empty
            Case Else
        End Select

        Select Case giGarmentType
            ' Skirts (types 6 and 8) read the lower closure, where only code 4 sets Zip.
            Case 6, 8 '-- Skirt
                Select Case udtStyle.LClosure

                    Case 4
                        sBClosure = "Zip"
                    Case Else
                End Select

            Case Else
                ' Only codes 1 and 3 set a word. The listed empty codes behave like Case Else and
                ' keep the passed value.
                Select Case udtStyle.BClosure
                    Case 1
                        sBClosure = "Zip"
                    Case 3
                        sBClosure = "Sng"
                    Case 4
                    Case 2
                    Case 16
                    Case 20
                    Case Else
                End Select
        End Select

    End Sub

End Module
