' Builds the front pricing drawing of a dress on gsDrawFrontCAD by layering named symbols, and
' each symbol placed here goes at the same point dpP0. The symbols are chosen from numeric style
' codes in udtStyle and their text forms in udtStyleText. The routine works in a fixed order:
' length values, armhole, top body by upper style, sides and darts, waistline, neckline, skirt,
' then optional box pleat, yoke, sleeves, hem treatment and pockets. It ends by handing over to
' GetDressBackDrawing. Many symbol names are built by joining text fields such as
' udtStyleText.WaistFit or sLength, so those texts must match existing symbol names.
Imports CADEngineCameo.NET
Imports PLUSManaged
Imports System.Math

Partial Module modDrawings
    'pricing drawing variables
#Region " Dress & Suit Trouser Pricing Drawing "

    'new routine for dress front drawing
    'aligns with the new front stylecards (scale and arrangement of straps)
    'Also assembles the front by calling components for top, skirt, sleeve and trim
    Friend Sub GetDressDrawing()

        ' Runs before anything is drawn because sLength is appended later to the wrap dress symbol
        ' names, so it must hold a usable suffix by the time that branch runs.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' The canvas is hidden and cleared before every rebuild, so each later call adds to an
        ' empty drawing. It is only shown again at the end, after the zoom.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()

        'add the armhole style drawing 
        GetArmholeStyleDrawing()

        'FRONT TOP DRAWING

        Select Case udtStyleText.UStyle

            ' Collar codes 19 and 20 switch the jumper to its sailor variant, and every other
            ' collar code uses the plain Jumper body.
            Case "Jumper"

                Select Case udtStyle.CollarStyle
                    Case 19, 20
                        SymbolName = "JumperSailor"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Jumper"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Halter has no symbol of its own and reuses the Jumper body.
            Case "Halter"

                SymbolName = "Jumper"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Dolman lays the Kimono body down first and adds the Dolman symbol over it, so both
            ' appear together.
            Case "Dolman"

                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Kimono"

                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Bib Top"

                SymbolName = "FittedBibTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Strapped"

                SymbolName = "ClassicLowerArm"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "WideStraps"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "One Shoulder"

                SymbolName = "OneShoulder"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Sleeve code 27 means no arm is drawn. Any other sleeve code adds the right-hand
                ' upper and lower arm variants beside the single shoulder.
                If udtStyle.SleeveStyle <> 27 Then 'NOT armhole

                    SymbolName = "ClassicUpperArmR"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "ClassicLowerArmR"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                End If

            ' Collar codes 1 and 21 share the convertible neck, 2, 4 and 6 have their own necks,
            ' and every other code falls back to WrapDressNeck.
            Case "Wrap Dress"

                Select Case udtStyle.CollarStyle
                    Case 1, 21 'convertible or mock wrap (asummes convertible)
                        SymbolName = "WrapConvertible"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 'shirt
                        SymbolName = "WrapShirt"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4 'mandarin
                        SymbolName = "WrapMandarin"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 6 'nehru
                        SymbolName = "WrapNehru"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else 'round, square and collar
                        SymbolName = "WrapDressNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                'HERE put the front wrap flap
                SymbolName = "WrapDressStraightShort"
                ' The straight short flap is always placed, and then a body symbol for the current
                ' length. With hem code 6 a rounded body for the same length is added, so both
                ' names use the same sLength suffix.
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "WrapDress" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.HemShape
                    Case 6 'round
                        SymbolName = "WrapDressRounded" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The classic shoulder is always drawn. Arms follow unless the sleeve code is 27, and
            ' collar code 0 selects the jewel neck instead of the standard Asian neck.
            Case "Asian"

                SymbolName = "ClassicShoulder"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                If udtStyle.SleeveStyle <> 27 Then 'not rset (no armhole or sleeves

                    SymbolName = "ClassicUpperArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "ClassicLowerArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                End If

                Select Case udtStyle.CollarStyle
                    Case 0
                        SymbolName = "AsianJewelNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Asian"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select


            Case "Victorian"

                SymbolName = "Victorian"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' With no front darts the name comes from the waist fit text. For example, a WaistFit
            ' text of Fitted would give CrissCrossFittedStraight. Any dart code draws the side
            ' dart version instead.
            Case "Criss Cross"

                Select Case udtStyle.FDarts
                    Case 0
                        SymbolName = "CrissCross" & udtStyleText.WaistFit & "Straight"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "CrissCrossSideDart"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' Both conditions must hold, so the extra darts are left out when the
                        ' collar code is either 12 or 22.
                        If udtStyle.CollarStyle <> 12 And udtStyle.CollarStyle <> 22 Then
                            SymbolName = "CrissCrossDarts"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

            ' Length code 4 draws the twist as a top and 1 as a dress. Any other length, including
            ' 2 and 3, uses the empire version.
            Case "Twist"

                Select Case udtStyle.ULength
                    Case 4
                        SymbolName = "TwistTop"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "TwistDress"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "TwistEmpire"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Upper styles not listed, such as Strapless, Peasant or Ballerina, place no top body
            ' here. Strapless and Ballerina are handled only in the neckline step below.
            Case Else

                '<--- NO PATTERN


        End Select

        ' Front dart code 11 is the blouson path, and its symbol depends on the length code. At
        ' length 3 a yoked lower style (LStyle 4) uses the upper blouson variant.
        Select Case udtStyle.FDarts

            Case 11

                Select Case udtStyle.ULength
                    Case 1
                        SymbolName = "Blouson"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "EmpireBlouson"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        Select Case udtStyle.LStyle
                            Case 4 'yoked
                                SymbolName = "EmpireUpperBlouson"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "EmpireBlouson"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        SymbolName = "DropBlouson"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                ' Blouson darts are skipped here at length 3 because the empire waistline step
                ' below calls GetDressFrontDartsDrawing itself for code 11. This keeps the darts
                ' from being drawn twice.
                If udtStyle.ULength <> 3 Then GetDressFrontDartsDrawing()

            Case Else

                ' At length 3 the darts come first, then the upper sides by waist fit. A WaistFit
                ' code other than 1 or 2 places no sides.
                Select Case udtStyle.ULength

                    '*** to the  empire length
                    Case 3

                        GetDressFrontDartsDrawing()

                        Select Case udtStyle.WaistFit
                            Case 1 'fitted
                                Select Case udtStyle.LStyle
                                    ' For fitted empire lengths, these lower style codes keep the
                                    ' plain fitted sides. Every other lower style gets the
                                    ' empire-shaped sides.
                                    Case 1, 3, 5, 6, 11, 15, 16, 17, 18, 20, 23 'gathered, box pleated, classic, pleated straight,  buttoned, round, elasticated and sash
                                        SymbolName = "FittedUpperSide"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else 'all others
                                        SymbolName = "EmpireFittedUpperSide"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2 'unfitted
                                Select Case udtStyle.LStyle
                                    ' For unfitted empire lengths, only the yoked and strap lower
                                    ' styles switch to the empire-shaped sides.
                                    Case 4, 7 'yoked and strap
                                        SymbolName = "EmpireUnfittedUpperSide"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "UnfittedUpperSide"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select


                    ' For all other lengths, Bib Top gets neither darts nor sides, and Victorian
                    ' gets sides without darts. Every other style gets darts and then sides, with
                    ' a Kimono prefix when the sleeve code is 22 or 23.
                    Case Else '*** long tops and dresses AND any others

                        '***  sides BELOW the waist
                        '<--- NO SIDES
                        Select Case udtStyleText.UStyle

                            Case "Bib Top" '**** note bib top is not waist fitted

                            Case "Victorian"
                                SymbolName = udtStyleText.WaistFit & "UpperSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                GetDressFrontDartsDrawing()

                                'SIDES  to waist only
                                Select Case udtStyle.SleeveStyle
                                    Case 22, 23 'Kimono
                                        SymbolName = "Kimono" & udtStyleText.WaistFit & "UpperSide"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = udtStyleText.WaistFit & "UpperSide"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                        End Select


                End Select

        End Select

        '**** WAISTLINES
        Select Case udtStyle.ULength

            ' A hip-length top with blouson code 11 gets no waistline. Codes 0 and 8 to 15 (except
            ' 11) place the waistline for the current fit. Dart codes 1 to 7 place it too, except
            ' for a fitted Wrap Dress. Any dart code not listed places nothing.
            Case 1 'hipline top
                Select Case udtStyle.FDarts

                    Case 11 'no waist directive

                    Case 0, 8, 9, 10, 12, 13, 14, 15 'straight nasty,kimono and straps
                        'place shapes at the waist level

                        SymbolName = udtStyleText.WaistFit & "Waistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 1, 2, 3, 4, 5, 6, 7 'all darts
                        'place small shapes at lowerdart ends and where article was
                        'fitted use fitted shapes else dull
                        Select Case udtStyle.WaistFit
                            Case 1 'fitted
                                If udtStyleText.UStyle <> "Wrap Dress" Then
                                    SymbolName = udtStyleText.WaistFit & "Waistline"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case 2 'unfitted
                                SymbolName = udtStyleText.WaistFit & "Waistline"

                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select


                End Select


            ' The midriff treatment and the empire waistline are skipped for blouson code 11. The
            ' plain waistline after them is always placed, so a fitted non-blouson empire top gets
            ' both the Empire and the plain waistline symbols.
            Case 2 'empirelined top

                'add need for midriff treatment here
                If udtStyle.FDarts <> 11 Then
                    Select Case udtStyleText.MidriffStyle
                        Case "Gathered"
                            SymbolName = "MidriffGathers"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Pleated"
                            SymbolName = "MidriffPleats"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Cummerbund"
                            SymbolName = "MidriffCummerbund"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

                'place dashed waistline
                If udtStyle.FDarts <> 11 Then
                    Select Case udtStyle.WaistFit
                        Case 1 'fitted
                            SymbolName = "Empire" & udtStyleText.WaistFit & "Waistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

                SymbolName = udtStyleText.WaistFit & "Waistline"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Dart codes 1 to 7 and the no-dart codes (0, 8 to 10 and 12 and above) share the same
            ' choice by FWaistStyle. Only code 11 differs: it draws the darts deferred from the
            ' blouson step instead of a waistline.
            Case 3 'empire length
                'place pointed designs, at waistline level, lined
                'parts should go on lined page

                Select Case udtStyle.FDarts
                    Case 1 To 7 'all darts
                        ' Waist style 1 gives a straight empire line named from the fit text.
                        ' Styles 2 and 3 give pointed up or pointed down shapes, with separate
                        ' fitted (WaistFit 1) and unfitted (WaistFit 2) symbols. Any other waist
                        ' style or fit places nothing.
                        Select Case udtStyle.FWaistStyle
                            Case 1 'Straight across
                                SymbolName = "Empire" & udtStyleText.WaistFit & "Waistline"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'pointed moving upwards from the centre
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        SymbolName = "EmpirePointedUp"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireUnfittedPointedUp"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3 'pointer thhis time drop waist
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        SymbolName = "EmpirePointedDown"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireUnfittedPointedDown"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case 11
                        GetDressFrontDartsDrawing()

                        'sides alright
                    Case Else 'no darts
                        Select Case udtStyle.FWaistStyle
                            Case 1 'Straight across
                                SymbolName = "Empire" & udtStyleText.WaistFit & "Waistline"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'pointed moving upwards from the centre
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        SymbolName = "EmpirePointedUp"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireUnfittedPointedUp"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3 'pointer thhis time drop waist
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        SymbolName = "EmpirePointedDown"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireUnfittedPointedDown"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select

            ' Length 4 draws a drop waist unless the darts code is 11. Waist style 1 uses the
            ' short straight hem shape as its waist line, and styles 2 and 3 use the pointed drop
            ' shapes.
            Case 4
                'blouson place nesat waist and then completely drop waist
                If udtStyle.FDarts <> 11 Then
                    Select Case udtStyle.FWaistStyle
                        Case 1 'straight at natural waist level (style is 1 always for straight waist + length 4)
                            SymbolName = "StraightHemShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "DropPointedUp"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "DropPointedDown"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If


        End Select

        'FRONT NECKLINE DRAWING

        Select Case udtStyleText.UStyle

            ' These upper styles draw their neck as part of the body symbols above, so no separate
            ' neckline is added.
            Case "One Shoulder", "Victorian", "Twist", "Wrap Dress", "Peasant"

                '<--- NO NECKLINE

            Case "Strapless"

                    ' Strapless has its own neckline routine, and Criss Cross and Ballerina share
                    ' another. Every remaining style, including any unnamed one, uses the general
                    ' GetNecklineDrawing.
                    GetStraplessNecklineDrawing()

            Case "Criss Cross", "Ballerina"

                    GetCrissCrossDrawing()

            Case Else

                    GetNecklineDrawing()

        End Select

        'FRONT SKIRT LENGTH DRAWING
        Select Case udtStyle.ULength

            ' Lengths 1 and 2 get the waist-length skirt. Lengths 3 and 4 get the full skirt, with
            ' rounded hem shapes added only for the lower styles listed in each case. Any other
            ' length draws no skirt.
            Case 1, 2 'hip & empire

                GetDressWaistLengthSkirtDrawing()

            Case 4 'Full/mini

                GetDressSkirtDrawing()

                'get Hemline treatment here to put rounded hemline shapes
                Select Case udtStyleText.LStyle
                    ' At length 4 only Classic, Gored and Wrap lower styles receive hem shapes.
                    ' Pleated and Yoked are included only at length 3.
                    Case "Classic", "Gored", "Wrap"
                        GetHemShapeDrawing()
                End Select

            Case 3 'midi

                GetDressSkirtDrawing()

                'get Hemline treatment here to put rounded hemline shapes
                Select Case udtStyleText.LStyle
                    Case "Classic", "Pleated", "Gored", "Wrap"
                        GetHemShapeDrawing()
                    Case "Yoked"
                        ' A yoked skirt at length 3 gets hem shapes only for yoke codes 1 and 3.
                        ' The code's own note says these cover the darted and pleated yokes.
                        Select Case udtStyle.LYoke
                            'covers all darted and pleated yokes
                            Case 1, 3
                                GetHemShapeDrawing()
                        End Select
                End Select

        End Select


        'FRONT TRIM DRAWINGS

        'centre front BOX PLEAT detail
        If udtStyle.CFBoxPleat = True Then GetFrontBoxPleatDrawing()


        'yoke line
        If udtStyle.FYoke = True Then GetYokeFrontDrawing()

        'SLEEVE DRAWING
        If udtStyle.SleeveStyle > 0 Then GetSleeveDrawing()

        'HEMLINE TREATMENT DRAWING
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatment()

        'UPPER POCKET DRAWING
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 _
            Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 _
            Or udtStyle.Pocket8 > 0 Then

            ' Each optional detail is drawn only when its flag is True or its code is above zero.
            ' Any one of the eight upper pocket codes being positive triggers one call that
            ' handles all upper pockets, and the lower pocket has its own code and routine.
            GetUpperPocketDrawing()

        End If

        'LOWER POCKET DRAWING
        If udtStyle.LPocket > 0 Then GetLowerPocketDrawing()


        ' Selections are cleared, the canvas is shown and zoomed to fit only after every front
        ' piece has been placed, since all the calls above draw onto this hidden canvas.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The back drawing is started only after the front is complete and visible, so each call
        ' to this routine rebuilds both views in turn.
        GetDressBackDrawing()

    End Sub

#End Region


End Module
