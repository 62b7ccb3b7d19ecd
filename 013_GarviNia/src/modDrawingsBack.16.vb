' Chooses which named drawing symbols make up the back view of a garment and places each one at
' the shared point dpP0 through PlaceBackDrawingSymbolBP. Each routine reads the numeric style
' codes in udtStyle and the matching text in udtStyleText. It writes the chosen name into the
' shared SymbolName and then places it, so each name must be assigned immediately before its
' placement call. Side, hem-shape and hemline-treatment names are mostly built by joining text
' pieces with the length suffix sLength, which GetDrawingLength refreshes before those names are
' built. The peplum dart routine hands torso darts to GetBackTorsoDartsDrawing rather than placing
' them itself.
Partial Module modDrawingsBack

    ''' <summary>
    ''' Places the back dart or princess-seam symbols for the code in udtStyle.BDarts, then either
    ''' waist pleats or torso darts. The pleat branch ends the routine, so a style with back waist
    ''' pleats never reaches the torso dart block at the bottom.
    ''' </summary>
    Friend Sub GetPeplumBackDartsDrawing()
        ' Serves only as the constant True in the Select Case comparisons below; changing it would
        ' invert every belted-back and pleat test that uses it.
        Dim bSetBackDrawing As Boolean = True

        ' Codes 1 to 8 are handled here. Any other code, 9 included, places no dart symbol,
        ' although 9 still counts as a dart style in the torso dart block further down.
        Select Case udtStyle.BDarts
            ' The shoulder dart is left out entirely when CollarStyle is 19 or 20 or when
            ' FNeckline is 22 or 23; either condition alone is enough to skip it.
            Case 1  'Peplum Shoulder Dart
                'check for collar

                If udtStyle.CollarStyle <> 19 And udtStyle.CollarStyle <> 20 Then
                    'check for sweetheart neckline
                    If udtStyle.FNeckline <> 22 And udtStyle.FNeckline <> 23 Then
                        'Draw shoulder dart
                        Select Case udtStyle.BDartShape
                            ' BDartShape 2 replaces the darts with a single gathers symbol, so no
                            ' left or right dart variant is placed.
                            Case Is = 2 'it is a Gather 
                                SymbolName = "ShoulderGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else  'is is one or two darts
                                ' With BClosure 4 only the left dart symbol is placed. Every other
                                ' closure places the right symbol first and then the left, reusing
                                ' SymbolName between the two calls.
                                If udtStyle.BClosure = 4 Then  'center closure/O
                                    SymbolName = "BShoulderDartsL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "BShoulderDartsR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "BShoulderDartsL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If

                        End Select
                    End If
                End If

            Case 2  'Peplum neck Dart
                SymbolName = "BNeckDarts"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 3  'Peplum armscye Dart
                SymbolName = "BArmscyeDarts"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 4  'Peplum center dart
                SymbolName = "BCenterDarts"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Select Case True with Case Is = BeltedBack matches when BeltedBack is True. A belted
            ' back keeps just the upper seam symbol, while an unbelted back also gets
            ' EmpirePrincess.
            Case 5 'princess seam
                'use symbol depending if belted back or not
                Select Case True
                    Case Is = udtStyle.BeltedBack
                        SymbolName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Same belted and unbelted pattern as code 5, with the armscye seam as the upper
            ' symbol.
            Case 6 'armscye princess seam
                Select Case True
                    Case Is = udtStyle.BeltedBack
                        SymbolName = "ArmscyePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ArmscyePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Same pattern again, with the neckline seam as the upper symbol.
            Case 7 'peplum neck princess seam
                Select Case True
                    Case Is = udtStyle.BeltedBack
                        SymbolName = "BNecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "BNecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Code 8 places both the shoulder princess seam and its panel; an unbelted back adds
            ' the Empire seam and Empire panel too, four symbols in all. Code 8 is also the value
            ' that is kept out of the torso dart calls below.
            Case 8 'both princess and
                'shoulder princess if belted back
                Select Case True
                    Case Is = udtStyle.BeltedBack
                        SymbolName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        'check for pleats
        Select Case udtStyle.BWaistPleats
            ' Reached only when BWaistPleats equals True. With one torso dart and a belted back,
            ' the single Empire pleat symbol is placed; otherwise torso darts are delegated to
            ' GetBackTorsoDartsDrawing unless BDarts is 8.
            Case Is = bSetBackDrawing
                'draw waist pleats
                Select Case udtStyle.NumBTorsoDarts
                    Case Is = 1
                        Select Case udtStyle.BeltedBack
                            Case Is = bSetBackDrawing
                                SymbolName = "EmpireUpperWaistPleats1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                'check for cascade/shirring back neckline trt
                                If udtStyle.BDarts <> 8 Then
                                    'draw torso darts along darts row
                                    GetBackTorsoDartsDrawing(True, False)
                                End If
                        End Select
                    ' Two to four torso darts never check the belted back. They go straight to
                    ' GetBackTorsoDartsDrawing, which is again skipped for BDarts 8.
                    Case 2, 3, 4
                        'check for cascade/shirring back neckline trt
                        If udtStyle.BDarts <> 8 Then
                            'draw torso darts along darts row
                            GetBackTorsoDartsDrawing(True, False)
                        End If
                End Select
                ' Ends the routine after the pleat branch whatever NumBTorsoDarts was. Without it,
                ' an unbelted pleated style could call GetBackTorsoDartsDrawing a second time in
                ' the block below.
                Exit Sub
        End Select

        'check that back waist treatment is not yoke pleated/gathered
        If udtStyle.FDarts <> 11 Then
            'check for back torso darts
            Select Case udtStyle.NumBTorsoDarts
                ' The whole torso dart block is skipped when FDarts is 11. For a single torso dart
                ' only BDarts 1 to 4 and 9 qualify: belted backs get the EmpireBodiceDart symbol,
                ' unbelted ones get the dart row from GetBackTorsoDartsDrawing, and princess codes
                ' 5 to 8 get nothing.
                Case Is = 1
                    Select Case udtStyle.BeltedBack
                        Case Is = bSetBackDrawing
                            Select Case udtStyle.BDarts
                                Case Is = 1, 2, 3, 4, 9
                                    'draw Empire torso darts
                                    SymbolName = "EmpireBodiceDart"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            Select Case udtStyle.BDarts
                                Case Is = 1, 2, 3, 4, 9
                                    'draw torso darts along darts row
                                    GetBackTorsoDartsDrawing(True, False)
                            End Select
                    End Select
                ' Two to four torso darts accept any BDarts except 8, including princess codes 5
                ' to 7, which the single-dart case excludes, and they ignore the belted back.
                Case 2, 3, 4
                    'check for cascade/shirring back neckline trt
                    If udtStyle.BDarts <> 8 Then
                        'draw torso darts along darts row
                        GetBackTorsoDartsDrawing(True, False)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Places the side-seam symbols of the back view: an upper side and, in most cases, a lower
    ''' side plus a hem line named from the sweep text and the length. A style with a train gets
    ''' only an upper side and no length lookup. For other styles the choice follows WaistFit, then
    ''' HemlineSweep, then iLength, and a WaistFit other than 1 or 2 places nothing.
    ''' </summary>
    Friend Sub GetSideShapeBackDrawing()
        ' With a train, the kimono name is built from the waist-fit text, so a waist-fit text of
        ' Fitted would give KimonoFittedUpperSide. Every other sleeve uses FittedUpperSide
        ' whatever the fit.
        If udtStyle.TrainStyle > 0 Then
            ' Sleeve styles 22 and 23 select the Kimono-prefixed upper side names here and in the
            ' branches below.
            If udtStyle.SleeveStyle = 22 Or udtStyle.SleeveStyle = 23 Then
                SymbolName = "Kimono" & udtStyleText.WaistFit & "UpperSide"
            Else
                SymbolName = "FittedUpperSide"
            End If
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        Else

            'get drawing length
            GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

            Select Case udtStyle.WaistFit
                Case Is = 1    'fitted

                    ' The fitted kimono name is spelled out in full here, rather than built from
                    ' the waist-fit text as in the train branch.
                    If udtStyle.SleeveStyle = 22 Or udtStyle.SleeveStyle = 23 Then
                        SymbolName = "Kimono" & "Fitted" & "UpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        'draw front side upper for fitted item
                        If udtStyleText.UStyle <> "Wrap Dress" _
                            And udtStyle.SleeveStyle <> 45 Then
                            ' Reached only when the style text is not Wrap Dress and SleeveStyle
                            ' is not 45; either of those leaves the fitted back without an upper
                            ' side symbol.
                            SymbolName = "FittedUpperSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    End If

                    'check hem sweep
                    Select Case udtStyle.HemlineSweep
                        ' For an A-line sweep the lower side is skipped for a wrap dress, but the
                        ' hem symbol is placed regardless. Its name joins the sweep text and the
                        ' length text, so a sweep text S and length text L give the symbol SL.
                        Case Is = 1  'A-line
                            If udtStyleText.UStyle <> "Wrap Dress" Then
                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                            SymbolName = udtStyleText.HemlineSweep & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' For a flared sweep, lengths 2 and 3 take the fitted lower side plus a
                        ' hem symbol. Any other length takes FlaredLowerSide alone with no
                        ' separate hem symbol, and a wrap dress gets no lower side in either case.
                        Case Is = 2 'flared
                            'place lower side symbol
                            Select Case iLength
                                Case 2, 3
                                    If udtStyleText.UStyle <> "Wrap Dress" Then
                                        SymbolName = "FittedLowerSide"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                    SymbolName = udtStyleText.HemlineSweep & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    If udtStyleText.UStyle <> "Wrap Dress" Then
                                        SymbolName = "FlaredLowerSide"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                            End Select
                        ' Unlike the A-line and flared cases, this fitted sweep has no wrap dress
                        ' check, so a wrap dress still gets FittedLowerSide here.
                        Case Is = 3 'fitted
                            Select Case iLength
                                Case Is = 2, 3  'short and medium
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = udtStyleText.HemlineSweep & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Any length other than 2 or 3 places TaperedLowerSide and no hem
                                ' symbol.
                                Case Else
                                    'draw tapered lower skirt after short and med
                                    ' hem lengths have been drawn, but not long.
                                    'After all sizes of all three have been drawn,
                                    ' try TaperedLowerSide for long instead of
                                    ' FittedLowerSide.
                                    SymbolName = "TaperedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                ' For unfitted waists the upper side symbol is placed inside each sweep case
                ' rather than once up front, so each sweep decides its own kimono handling.
                Case Is = 2    'unfitted
                    'check hem sweep
                    Select Case udtStyle.HemlineSweep
                        ' For sweep 1, an Oversized Kimono gets neither the kimono upper side nor
                        ' the lower side, only the hem symbol. Other kimono sleeves get
                        ' KimonoUnfittedUpperSide, and other sleeves get UnfittedUpperSide.
                        Case Is = 1
                            If udtStyle.SleeveStyle = 22 Or udtStyle.SleeveStyle = 23 Then
                                If udtStyleText.UStyle <> "Oversized Kimono" Then
                                    SymbolName = "KimonoUnfittedUpperSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Else
                                SymbolName = "UnfittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                            If udtStyleText.UStyle <> "Oversized Kimono" Then
                                SymbolName = "UnfittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                            SymbolName = udtStyleText.HemlineSweep & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' Sweep 2 never checks the sleeve style. Lengths 2 and 3 place the plain
                        ' unfitted upper and lower sides plus the hem; other lengths place the
                        ' flared upper and lower pair with no hem symbol.
                        Case Is = 2
                            Select Case iLength
                                Case Is = 2, 3
                                    SymbolName = "UnfittedUpperSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "UnfittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = udtStyleText.HemlineSweep & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UnfittedFlaredUpperSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "UnfittedFlaredLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ' Sweep 3 places its upper side before looking at the length. It then
                        ' places either the lower side and hem for lengths 2 and 3, or the tapered
                        ' lower side alone.
                        Case Is = 3
                            If udtStyle.SleeveStyle = 22 Or udtStyle.SleeveStyle = 23 Then
                                SymbolName = "KimonoUnfittedUpperSide"
                            Else
                                SymbolName = "UnfittedUpperSide"
                            End If
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case iLength
                                Case Is = 2, 3  'short and medium
                                    SymbolName = "UnfittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = udtStyleText.HemlineSweep & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    'draw tapered lower skirt after med & short
                                    ' hem lengths have been drawn, but not long.
                                    'After all sizes of all three have been drawn,
                                    ' try UnfittedTaperedLowerSide for long instead of
                                    ' unfittedLowerSide.
                                    SymbolName = "UnfittedTaperedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Places the back hem outline for the code in udtStyle.HemShape, adding extension symbols for
    ''' closures, box pleats and princess seams where the style calls for them. Most names end with
    ''' the length text from GetDrawingLength, which is why it is called first.
    ''' </summary>
    Friend Sub GetHemShapeBackDrawing()
        'get the drawing length
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        Select Case udtStyle.HemShape
            ' The extension name starts with the back-closure text sBClosure, so closure text C
            ' and length text L give CShirtTailExtL. It is placed for every shirt tail hem, with
            ' no check on the closure code.
            Case Is = 2 'shirt tail hem
                SymbolName = "ShirtTailBack" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                'check for button extension
                SymbolName = sBClosure & "ShirtTailExt" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' A center-back box pleat adds its own extension after the closure extension.
                If udtStyle.CbBoxPleat = True Then
                    SymbolName = "ShirtTailPleatExt" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' Hem shapes 7 and 10 share one path and reuse the VFront-named hem symbol on the
            ' back.
            Case Is = 7, 10 'vented hem
                SymbolName = "VFrontHem" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Princess-seam codes 5 to 8 add VFrontPrincessExtShort. Its name carries no
                ' length suffix, so the same symbol is placed for every length.
                Select Case udtStyle.BDarts
                    Case Is = 5, 6, 7, 8  'princess seams
                        SymbolName = "VFrontPrincessExtShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

                'check for vent button extension
                Select Case udtStyle.BClosure
                    ' Only back closures 1 and 2 get a vent button extension, prefixed with the
                    ' closure text like the shirt tail extension.
                    Case Is = 1, 2
                        SymbolName = sBClosure & "VFrontHemExt" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                'check for Box Pleat Extension
                If udtStyle.CbBoxPleat = True Then
                    SymbolName = "VHemPleatExt" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' For side vents, princess codes 5 to 7 place the princess vent hem and jump to DOEXT,
            ' skipping the placket and gored checks. Code 8 is not in that list, so it goes
            ' through those checks.
            Case Is = 5 'vented at sides
                'check if gored shape
                Select Case udtStyle.BDarts
                    Case Is = 5, 6, 7
                        SymbolName = "SideVHemPrincess" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        GoTo DOEXT
                End Select

                'check for placket style
                Select Case udtStyleText.UStyle
                    ' A Side Placket style takes priority over the gored check. Otherwise a Gored
                    ' lower style or LYoke 3 also selects the princess vent hem, and everything
                    ' else gets the plain SideVHem.
                    Case "Side Placket"
                        SymbolName = "SidePlacketSideVHem" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        'check for gore or gored yoke style
                        If udtStyleText.LStyle = "Gored" Or udtStyle.LYoke = 3 Then
                            SymbolName = "SideVHemPrincess" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "SideVHem" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
' Every side-vent path ends here, so the box pleat and back overlap extensions are added whichever
' hem symbol was chosen; only BClosure 4 adds the overlap extension.
DOEXT:
                If udtStyle.CbBoxPleat = True Then
                    SymbolName = "SideVHemPleatExt" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

                'check for overlap v hem at the back
                Select Case udtStyle.BClosure
                    Case Is = 4
                        SymbolName = "BOverlapSideVHemExt" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' The fishtail symbol has no length suffix and no extensions.
            Case Is = 8 'fishtail hem
                SymbolName = "FishtailBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 9 'high low hem
                ' For the high-low hem, the box pleat extension is placed before the hem symbol
                ' itself.
                If udtStyle.CbBoxPleat = True Then
                    SymbolName = "HighLowPleatExt" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                'check for placket style
                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        SymbolName = "SidePlacketHighLow" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "HighLowBack" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

                'check if full length garment style
                Select Case giGarmentType
                    Case Is = 8 'full length
                        'check for placket/zipper extension
                        Select Case udtStyle.LClosure
                            Case Is = 4 'zip
                                SymbolName = "HighLowZipExt" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        'check for waist pants button extension
                        Select Case udtStyle.BClosure
                            Case Is = 3 'snap
                                SymbolName = "HighLowSngExt" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 1
                                SymbolName = "HighLowZipExt" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                'check for straight hem
            Case Else
                ' Every other hem shape ends here, 0, 1, 3, 4 and 6 included. An A-Line lower
                ' style uses FlaredHem whatever the sweep; other styles join the sweep text, Hem
                ' and the length, so sweep text S and length L give SHemL.
                If udtStyleText.LStyle = "A-Line" Then
                    SymbolName = "FlaredHem" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Places the hemline treatment symbol of the back view, chosen by the treatment text. Crop
    ''' styles take a single symbol and leave early, and a treatment text not named in the Select
    ''' places nothing.
    ''' </summary>
    Friend Sub GetHemlineTreatmentBackDrawing()
        'check for crop top
        Select Case udtStyleText.UStyle
            ' Crop Top, Cropped and Box styles exit before GetDrawingLength, so the crop symbol
            ' carries no length suffix; treatment text T gives the name TCropTop.
            Case Is = "Crop Top", "Cropped", "Box"
                SymbolName = udtStyleText.HemlineTreatment & "CropTop"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Exit Sub
        End Select

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        Select Case udtStyleText.HemlineTreatment
            ' A ruffle counts as gathered when either the lower style text or the peplum style
            ' text is Gathered. The name then gains Gathered between sweep and treatment, so sweep
            ' S and length L give SGatheredRuffleL rather than SRuffleL.
            Case Is = "Ruffle"
                If udtStyleText.LStyle = "Gathered" Or udtStyleText.PeplumStyle = "Gathered" Then
                    'place gathered ruffle
                    SymbolName = udtStyleText.HemlineSweep & "Gathered" & udtStyleText.HemlineTreatment & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = udtStyleText.HemlineSweep & udtStyleText.HemlineTreatment & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' These treatments share one naming rule: sweep text, treatment text and length text
            ' joined with no separator.
            Case Is = "Flounce", "Scallops", "Points", "Ribbing", "Pleats", "Handkerchief", "Band", "Graduated"
                SymbolName = udtStyleText.HemlineSweep & udtStyleText.HemlineTreatment & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Godets place two symbols, the godet and then a hem. The godet name depends on the
            ' sweep code, the waist fit and whether iLength is 2 or 3, and a sweep code outside 1
            ' to 3 places nothing.
            Case Is = "Godets"
                Select Case udtStyle.HemlineSweep
                    ' Sweeps 1 and 3 build the godet name from the sweep text. Lengths other than
                    ' 2 and 3 also insert the waist-fit text, giving GodetSWL for sweep S, waist
                    ' fit W and length L.
                    Case Is = 1, 3
                        Select Case iLength
                            Case Is = 2, 3
                                'place godets
                                SymbolName = "Godet" & udtStyleText.HemlineSweep & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                'place hem
                                SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                'place godets
                                SymbolName = "Godet" & udtStyleText.HemlineSweep & udtStyleText.WaistFit & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                'place hem
                                SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' A flared sweep with a length other than 2 or 3 uses fixed Short names for
                    ' both godet and hem instead of sLength, so every such length draws the short
                    ' versions. A WaistFit other than 1 or 2 places nothing.
                    Case Is = 2
                        Select Case udtStyle.WaistFit
                            Case Is = 1 'fitted
                                Select Case iLength
                                    Case Is = 2, 3
                                        'place godets
                                        SymbolName = "GodetFlared" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        'place hem
                                        SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        'place godets
                                        SymbolName = "GodetFlaredFittedShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        'place hem
                                        SymbolName = udtStyleText.HemlineSweep & "HemShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Is = 2 'unfitted
                                Select Case iLength
                                    Case Is = 2, 3
                                        'place godets
                                        SymbolName = "GodetFlared" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        'place hem
                                        SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' The unfitted path for other lengths mirrors the fitted one,
                                    ' differing only in the godet symbol name.
                                    Case Else
                                        'place godets
                                        SymbolName = "GodetFlaredUnFittedShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        'place hem
                                        SymbolName = udtStyleText.HemlineSweep & "HemShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
        End Select

    End Sub

End Module
