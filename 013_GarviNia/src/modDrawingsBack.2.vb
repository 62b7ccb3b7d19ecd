' Builds the back view of a dress in the back drawing pad by placing named template symbols chosen
' from the current style selections, held as numeric codes in udtStyle and as text names in
' udtStyleText. GetDressBackDrawing hides and clears the pad, then runs a fixed series of stages:
' armhole, pieces tied to the upper-bodice style, upper side and darts, waistline, neckline, skirt
' and hem, and finally the optional box pleat, yoke, sleeve and hemline treatment pieces. Each
' symbol is placed through PlaceBackDrawingSymbolBP at the same point dpP0, and the shared
' SymbolName variable is overwritten before every call. The pad is shown and zoomed again only
' once all placing is finished.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Partial Module modDrawingsBack
    
    ''' <summary>
    ''' Draws the complete back view from scratch. udtStyle and udtStyleText must already hold the
    ''' chosen design, because every branch below reads them. The length call runs before any
    ''' drawing step, and the pad stays hidden while symbols are added. Several symbol names are
    ''' built by joining text from udtStyleText, so a text value with no matching template name
    ''' leads to a name that does not exist among the templates.
    ''' </summary>
    Friend Sub GetDressBackDrawing()

        'GET THE length for text style AND drafting style
        Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        'Hide The DrawingPad
        gsDrawBackCAD.Visible = False

        'CLEAR THE DRAWING and SYMBOLS
        gsDrawBackCAD.ClearDrawing()

        'START TO LOAD THE DESIGN TEMPLATE PIECES AND ADD SYMBOLS

        Call GetArmholeStyleBackDrawing()

        ' Adds the pieces that belong to particular upper-bodice styles. A style not listed here,
        ' such as "Classic", adds nothing at this stage and relies on the later stages. "Dolman"
        ' places two symbols, Kimono first and then Dolman.
        Select Case udtStyleText.UStyle
            Case "Jumper"
                Select Case udtStyle.CollarStyle
                    ' Collar codes 19 and 20 select the sleeveless sailor back. Any other code,
                    ' including 0, falls through to the plain Jumper symbol.
                    Case 19 To 20
                        SymbolName = "SleevelessBSailor"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Jumper"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Bib Top"
                SymbolName = "FittedBibTop"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Dolman"
                SymbolName = "Kimono"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Kimono"
                SymbolName = "Kimono"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Strapped"
                SymbolName = "ClassicLowerArm"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WideStraps"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "One Shoulder"
           
                SymbolName = "OneShoulderBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Sleeve code 27 leaves out the left-side arm pieces. Every other code, including
                ' 0, adds both the upper and the lower left arm.
                If Not udtStyle.SleeveStyle = 27 Then
                    SymbolName = "ClassicUpperArmL"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicLowerArmL"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Wrap Dress"
                SymbolName = "WrapDressBackBelt"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Asian"
                SymbolName = "ClassicShoulder"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                If Not udtStyle.SleeveStyle = 27 Then
                    SymbolName = "ClassicUpperArm"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicLowerArm"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Victorian"
                SymbolName = "FittedUpperSide"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Back closure code 3 selects the single-closure Victorian back. Any other code,
                ' including an unset 0, gives the zip version.
                Select Case udtStyle.BClosure
                    Case 3
                        SymbolName = "SngVictorianDressBack"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ZipVictorianDressBack"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Criss Cross"
                    SymbolName = "ClassicShoulder"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicUpperArm"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicLowerArm"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Chooses the bodice upper side from the dart code. Dart code 11 selects a blouson variant
        ' according to ULength, and every other dart code goes through the full-length or
        ' partial-length rules below.
        Select Case udtStyle.FDarts

            Case 11
                Select Case udtStyle.ULength
                    Case 1 'Waist length bodice
                        SymbolName = "Blouson"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 'Midriff
                        SymbolName = "EmpireBlouson"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' A full-length bodice with lower style 4 uses the upper blouson. Any other
                    ' lower style reuses the same EmpireBlouson symbol as the midriff case. A
                    ' ULength outside 1 to 4 places no blouson at all.
                    Case 3
                        Select Case udtStyle.LStyle
                            Case 4
                                SymbolName = "EmpireUpperBlouson"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "EmpireBlouson"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 4
                        SymbolName = "DropBlouson"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case Else

                        Select Case udtStyle.ULength

                            Case 3 'FULL LENGTH BODICE
                                'CHECK IF FROCK HAS AN UPPER BODICE SIDE
                                Select Case udtStyleText.UStyle
                                    ' Only the styles listed here draw back darts at this point.
                                    ' Every other style skips the darts but still receives an
                                    ' upper side from the WaistFit selection below.
                                    Case "Classic", "Tee Shirt", "Tie Top", "Yoked", "Off Shoulder", "One Shoulder"
                                        Call GetDressBackDartsDrawing()
                                    Case Else
                                End Select
                                Select Case udtStyle.WaistFit
                                    Case 1 'FITTED BODICE
                                        Select Case udtStyle.LStyle
                                            ' For these lower styles, a nonzero train code
                                            ' switches to the empire upper side. For example,
                                            ' lower style 5 with train 0 places FittedUpperSide,
                                            ' while the same style with train 1 places
                                            ' EmpireFittedUpperSide.
                                            Case 1, 3, 5, 6, 11, 15 To 18, 20, 23 'CLASSIC SKIRT AND GORED WITH A FITTED WAISTSHAPE
                                                If Not udtStyle.TrainStyle = 0 Then
                                                    SymbolName = "EmpireFittedUpperSide"
                                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Else
                                                    SymbolName = "FittedUpperSide"
                                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End If
                                            Case Else 'BALLOON AND PLEATED SKIRTS WITH A FITTED WAISTSHAPE
                                                SymbolName = "EmpireFittedUpperSide"
                                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' A WaistFit code other than 1 or 2 places no upper side for a
                                    ' full-length bodice.
                                    Case 2 'UNFITTED BODICE
                                        Select Case udtStyle.LStyle
                                            Case 4, 7 'BALLOON AND PLEATED SKIRT TYPES
                                                'WHICH ARE NOT GATHERED AND WITH A UNFITTED WAISTSHAPE
                                                SymbolName = "EmpireUnfittedUpperSide"
                                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                If Not udtStyle.TrainStyle = 0 Then
                                                    SymbolName = "EmpireUnfittedUpperSide"
                                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Else
                                                    SymbolName = "UnfittedUpperSide"
                                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End If
                                        End Select
                                End Select

                            ' Covers every ULength except 3. Bib Top and Victorian skip this step
                            ' because the first stage already placed FittedBibTop or
                            ' FittedUpperSide for them.
                            Case Else 'PARTIAL LENGTH BODICE

                                Select Case udtStyleText.UStyle

                                    Case "Bib Top", "Victorian"

                                    Case Else

                                        Call GetDressBackDartsDrawing()

                                        Select Case udtStyle.SleeveStyle
                                            Case 22 To 23
                                                ' Builds the name from the waist-fit text. For
                                                ' example, if that text is "Fitted", sleeve codes 22
                                                ' and 23 give "KimonoFittedUpperSide" and any other
                                                ' sleeve code gives "FittedUpperSide".
                                                SymbolName = "Kimono" & udtStyleText.WaistFit & "UpperSide"
                                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = udtStyleText.WaistFit & "UpperSide"
                                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                End Select


                        End Select

        End Select

        ' Waistline stage. It reads ULength again, and its steps are separate from the upper-side
        ' choices made above.
        Select Case udtStyle.ULength

            Case 1
                ' These two tests complement each other. Dart code 11 draws only the darts, and
                ' every other dart code draws only the waistline named from the waist-fit text.
                If udtStyle.FDarts = 11 Then
                    Call GetDressBackDartsDrawing()
                End If
                If Not udtStyle.FDarts = 11 Then
                    SymbolName = udtStyleText.WaistFit & "Waistline"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' For a midriff bodice, dart code 11 draws darts in place of any midriff treatment. A
            ' midriff style other than Gathered, Pleated or Cummerbund adds no midriff symbol.
            Case 2
                If udtStyle.FDarts = 11 Then
                    Call GetDressBackDartsDrawing()
                Else
                    Select Case udtStyleText.MidriffStyle
                        Case "Gathered" : SymbolName = "MidriffGathers"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case "Pleated" : SymbolName = "MidriffPleats"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case "Cummerbund" : SymbolName = "MidriffCummerbund"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                ' A fitted midriff that is not dart code 11 also receives the empire waistline. It
                ' therefore ends up with two waistlines, for example EmpireFittedWaistline
                ' followed by FittedWaistline.
                If Not udtStyle.FDarts = 11 Then
                    Select Case udtStyle.WaistFit
                        Case 1
                            SymbolName = "Empire" & udtStyleText.WaistFit & "Waistline"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                ' Runs for every midriff bodice whatever the dart code, so the plain waistline is
                ' always present when ULength is 2.
                SymbolName = udtStyleText.WaistFit & "Waistline"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case 3

                ' Cases 1 To 7 and Else run the same steps, so only dart code 11 behaves
                ' differently here. When editing one branch, keep the other in step.
                Select Case udtStyle.FDarts
                    Case 1 To 7
                        ' BWaistStyle 1 gives a straight empire waistline, 2 gives darts pointing
                        ' up and 3 gives darts pointing down. Any other code draws nothing. For
                        ' codes 2 and 3, a WaistFit outside 1 and 2 also draws nothing.
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                SymbolName = "Empire" & udtStyleText.WaistFit & "Waistline"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'empire darts up
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        SymbolName = "EmpirePointedUp"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireUnfittedPointedUp"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3 'empire darts down
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        SymbolName = "EmpirePointedDown"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireUnfittedPointedDown"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case 11
                        ' With dart code 11, the back darts are drawn only when there is no train.
                        ' A trained dress gets no waistline piece at this stage.
                        If udtStyle.TrainStyle = 0 Then
                            Call GetDressBackDartsDrawing()
                        End If
                    Case Else
                        ' Same rules as the 1 To 7 branch above, applied to all remaining dart
                        ' codes, including 0.
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                SymbolName = "Empire" & udtStyleText.WaistFit & "Waistline"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'empire darts up
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        SymbolName = "EmpirePointedUp"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireUnfittedPointedUp"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3 'empire darts down
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        SymbolName = "EmpirePointedDown"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireUnfittedPointedDown"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select

            Case 4
                ' A dropped waist is drawn only for dart codes other than 11. BWaistStyle 1 uses
                ' the StraightHemShort symbol as a straight drop line, and codes 2 and 3 point the
                ' drop up or down.
                If Not udtStyle.FDarts = 11 Then 'TYPES OF DROP WAISTLINES
                    Select Case udtStyle.BWaistStyle
                        Case 1
                            SymbolName = "StraightHemShort"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "DropPointedUp"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "DropPointedDown"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
        End Select

        ' Neckline stage, chosen by the text of the upper-bodice style. One Shoulder and Peasant
        ' receive no neckline piece here, and any unlisted style uses the standard back neckline.
        Select Case udtStyleText.UStyle
            Case "Strapless" 'STRAPLESS
                SymbolName = "StraplessBack"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraplessBackPrincess"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Closure code 3 adds the single-closure strapless back and code 1 adds the zip
                ' back. Any other code adds no closure symbol.
                Select Case udtStyle.BClosure
                    Case 3
                        SymbolName = "StraplessSngBack"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "StraplessZipBack"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Tests for train code exactly 1, unlike the other stages, which treat any nonzero
                ' train code alike.
                If udtStyle.TrainStyle = 1 Then
                    SymbolName = "FOpenStrapless"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                Call GetNecklineExtensionBackDrawing()

            Case "Halter" 'halterneck line
                Call GetHalterNecklineBackDrawing()

            Case "One Shoulder", "Peasant"

            Case "Victorian" 'overgarment
                ' Victorian gets only the neckline extension and not the standard neckline,
                ' matching the extension step used for Strapless.
                Call GetNecklineExtensionBackDrawing()

            Case Else
                Call GetNecklineBackDrawing()

        End Select

        ' Skirt stage. Waist and midriff bodices share one skirt helper. ULength 3 and 4 draw
        ' skirt darts only when there is no train, then add either train or hem-shape pieces
        ' according to the lower style.
        Select Case udtStyle.ULength
            Case 1, 2
                Call GetDressWaistLengthSkirtBackDrawing()

            Case 4 'FULL LENGTH SHEATH OR WRAP DRESS
                'DRAW DARTS FOR SHEATH BUT NOT FOR WRAP DRESS
                If udtStyle.TrainStyle = 0 Then
                    Call GetDressSkirtBackDrawing()
                End If
                ' Only these lower styles get back hem or train pieces with ULength 4. Any other
                ' style, such as Pleated, stops after the optional darts.
                Select Case udtStyleText.LStyle
                    Case "Classic", "Gored", "Wrap"
                        'CHECK FOR TRAIN IN SKIRT
                        If udtStyle.TrainStyle > 0 Then
                            Call GetSkirtTrainBackDrawing()
                        Else
                            Call GetHemShapeBackDrawing() 'CHECK THE BACK HEMLINES
                        End If

                End Select

            Case 3 'FULL LENGTH SHEATH OR WRAP DRESS
                'DRAW DARTS FOR SHEATHS BUT NOT FOR WRAP DRESS
                If udtStyle.TrainStyle = 0 Then
                    Call GetDressSkirtBackDrawing()
                End If

                Select Case udtStyleText.LStyle

                    ' With ULength 3, Pleated also qualifies for hem or train pieces, which it
                    ' does not with ULength 4.
                    Case "Classic", "Pleated", "Gored", "Wrap"
                        If udtStyle.TrainStyle > 0 Then
                            Call GetSkirtTrainBackDrawing()
                        Else
                            Call GetHemShapeBackDrawing() 'CHECK THE BACK HEMLINES
                        End If
                    Case "Yoked"
                        ' A yoked skirt gets hem or train pieces only for LYoke codes 1 and 3.
                        ' Other yoke codes leave the hem undrawn.
                        Select Case udtStyle.LYoke
                            Case 1, 3
                                If udtStyle.TrainStyle > 0 Then
                                    Call GetSkirtTrainBackDrawing()
                                Else
                                    Call GetHemShapeBackDrawing() 'CHECK THE BACK HEMLINES
                                End If
                        End Select

                    Case Else

                End Select

        End Select

        'BOX PLEAT
        If udtStyle.CbBoxPleat = True Then Call GetBackBoxPleatDrawing()

        ' PIECES AND SYMBOLS THAT CAN BE ADDED AS NEEDED FOR ANY DESIGN LAYOUT
        'CHECK FOR YOKED BACKVIEW AND ADD
        If udtStyle.BYoke = True Then Call GetYokeBackDrawing()

        'CHECK THE SLEEVE SELECTION AND CAMEO
        If udtStyle.SleeveStyle > 0 Then Call GetSleeveBackDrawing()


        'CHECK FOR HEMLINE TREATMENT AND ADD SYMBOLS
        If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatmentBackDrawing()

        ' Runs after every piece has been placed, so the pad is shown once, complete and with
        ' nothing selected.
        gsDrawBackCAD.DeSelectAll()
        'REVEAL The DrawingPad
        gsDrawBackCAD.Visible = True

        ' Fits the view to the whole back drawing, which changes with the set of symbols placed
        ' above.
        gsDrawBackCAD.ZoomAllTool()

    End Sub

  
End Module
