' Builds the back view of a garment on the gsDrawBackCAD canvas by placing named drawing symbols
' at dpP0 and calling helper drawing routines, chosen from the style's text fields (udtStyleText)
' and numeric option codes (udtStyle). GetPMB08BackDrawing hides and clears the canvas, then works
' through fixed stages in order: armhole, body, sides and hem, Anarkali skirt, belt, neckline,
' sleeves and hemline treatment, each a Select on the upper style or an option code. Many symbol
' names are built by joining a base name to text fields such as HemlineSweep and sLength, so those
' texts must match existing symbol names. The shared SymbolName variable is overwritten before
' every placement.
Partial Module modDrawingsBack

    Friend Sub GetPMB08BackDrawing()

        ' sLength is passed here before any stage runs and is later appended to the Kaftan and
        ' Kameez symbol names, so this call must stay first.
        Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        ' Hiding the canvas pairs with the Visible = True at the end, so symbols are placed
        ' without the canvas being shown after each one.
        gsDrawBackCAD.Visible = False

        ' Clearing first keeps symbols from a previously drawn style from showing under the new
        ' one.
        gsDrawBackCAD.ClearDrawing()
        Call GetArmholeStyleBackDrawing()

        ' Body stage: styles with no Case here, such as Anarkali and the Katori blouses, place
        ' nothing in this stage.
        Select Case udtStyleText.UStyle

            Case "Dolman"

                ' Both symbols go at the same point dpP0, Kimono first and Dolman on top of it.
                SymbolName = "Kimono" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Sari Blouse One Shoulder"

                SymbolName = "OneShoulderBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                If udtStyle.SleeveStyle <> 27 Then 'raglan line
                    SymbolName = "ClassicUpperArmL" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicLowerArmL" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Sari Blouse Overlapped"

                SymbolName = "SariOverlappedBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kaftan 1"

                ' The name is "Kaftan1", then the HemlineSweep text, then sLength, with no
                ' separator, so each sweep and length pair needs its own symbol.
                SymbolName = "Kaftan1" & udtStyleText.HemlineSweep & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kaftan 2"

                SymbolName = "Kaftan2" & udtStyleText.HemlineSweep & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' A SleeveLenOption outside 1 to 4 places no sleeve symbol.
                Select Case udtStyle.SleeveLenOption

                    ' SleeveLenOption 4 down to 1 selects the long, medium, elbow or short sleeve
                    ' symbol, each also suffixed with sLength.
                    Case 4 : SymbolName = "Kaftan2Long" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 : SymbolName = "Kaftan2Med" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 : SymbolName = "Kaftan2Elbow" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1 : SymbolName = "Kaftan2Short" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Kaftan One Shoulder"

                SymbolName = "OneShoulder" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Kaftan" & udtStyleText.HemlineSweep & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kaftan Asymmetrical"

                SymbolName = "Kaftan" & udtStyleText.HemlineSweep & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kameez Tunic"

                SymbolName = "Kameez" & udtStyleText.HemlineSweep & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kurti"

                ' Kurti draws its back darts through a routine instead of a placed symbol.
                Call GetBackDartsDrawing()

        End Select

        ' Sides and hem stage: Case Else catches every style not listed, including Dolman,
        ' Anarkali and most sari and Katori blouses, and gives them dress darts and empire bodice
        ' pieces.
        Select Case udtStyleText.UStyle

            Case "Kaftan 1", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kurti"

                Call GetSideShapeBackDrawing()
                Call GetHemShapeBackDrawing()

            Case "Kaftan 2", "Kameez Tunic"

                Call GetHemShapeBackDrawing()

            Case "Sari Blouse Pinafore" : SymbolName = "SariPinaforeBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case Else
                Call GetDressBackDartsDrawing()

                ' This check and the NumBTorsoDarts check below are independent. With BDarts 1,
                ' one torso dart and BWaistStyle 2, both the straight and the curved empire dart
                ' symbols are placed.
                Select Case udtStyle.BDarts

                    Case 0, 1, 3

                        If udtStyle.NumBTorsoDarts = 1 Then SymbolName = "EmpireBodiceDart" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

                If udtStyle.NumBTorsoDarts = 1 Then

                    If udtStyle.BWaistStyle = 2 Then SymbolName = "EmpireBodiceDartCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End If

                ' SleeveStyle 22 and 23 use the kimono upper side. For WaistFit 1 its name comes
                ' from the WaistFit text, and any WaistFit other than 1 or 2 places no upper side.
                Select Case udtStyle.SleeveStyle

                    Case 22, 23

                        Select Case udtStyle.WaistFit

                            Case 1 : SymbolName = "Kimono" & udtStyleText.WaistFit & "UpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 : SymbolName = "KimonoUnFittedUpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case Else

                        Select Case udtStyle.WaistFit

                            Case 1 : SymbolName = "EmpireFittedUpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 : SymbolName = "EmpireUnfittedUpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

                ' Only ULength 3 adds an empire waistline. BWaistStyle 2 selects the curved
                ' waistline, and then BClosure 3 or 1 adds a matching curved closure symbol.
                If udtStyle.ULength = 3 Then
                    If udtStyle.BWaistStyle <> 2 Then
                        Select Case udtStyle.WaistFit

                            Case 1 : SymbolName = "EmpireFittedWaistline" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 : SymbolName = "EmpireUnfittedWaistline" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Else

                        Select Case udtStyle.WaistFit

                            Case 1 : SymbolName = "EmpireFittedWaistlineCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 : SymbolName = "EmpireUnfittedWaistlineCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                        Select Case udtStyle.BClosure

                            Case 3 : SymbolName = "SngEmpireCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1 : SymbolName = "ZipEmpireCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                    End If

                End If


        End Select

        ' Skirt stage, reached only by Anarkali.
        Select Case udtStyleText.UStyle

            Case "Anarkali"

                Select Case udtStyleText.LStyle

                    Case "Classic", "Circle", "Gored", "Panel", "Handkerchief"

                        Select Case udtStyle.WaistFit

                            Case 1

                                SymbolName = "FittedUpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FittedLowerSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2 : SymbolName = "UnfittedUpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

                Select Case udtStyleText.LStyle

                    ' Classic and Gored also get the hem shape. GetDressSkirtBackDrawing below
                    ' runs for every Anarkali, whatever its LStyle.
                    Case "Classic", "Gored" : Call GetHemShapeBackDrawing()

                End Select

                Call GetDressSkirtBackDrawing()

        End Select

        ' The belt depends only on BeltedFront, not on UStyle, so any style can receive it.
        ' BWaistStyle 2 selects the curved belt and closure names, and any other value selects the
        ' straight ones.
        If udtStyle.BeltedFront Then
            If udtStyle.BWaistStyle = 2 Then
                Select Case udtStyle.WaistFit

                    Case 1 : SymbolName = "EmpireBeltCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 : SymbolName = "EmpireUnfittedBeltCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

                Select Case udtStyle.BClosure

                    Case 3 : SymbolName = "SngEmpireBeltCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1 : SymbolName = "ZipEmpireBeltCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Else
                Select Case udtStyle.WaistFit

                    Case 1 : SymbolName = "EmpireBeltStraight" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 : SymbolName = "EmpireUnfittedBeltCurved" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

                Select Case udtStyle.BClosure

                    Case 3 : SymbolName = "SngEmpireBelt" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1 : SymbolName = "ZipEmpireBelt" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            End If
        End If

        ' Neckline stage: Sari Blouse Pinafore has an empty Case so that it does not fall through
        ' to GetNecklineBackDrawing.
        Select Case udtStyleText.UStyle

            Case "Sari Blouse Strapless"

                SymbolName = "StraplessBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraplessBackPrincess" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.BClosure

                    Case 3 : SymbolName = "StraplessSngBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1 : SymbolName = "StraplessZipBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' BClosure 20 is handled only for the strapless style. The other closure
                    ' selections in this routine act only on codes 1 and 3.
                    Case 20 : SymbolName = "FOpenStrapless" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Sari Blouse Halter" : Call GetHalterNecklineBackDrawing()

            Case "Sari Blouse Pinafore"

            Case "Kaftan One Shoulder"

                Select Case udtStyle.CollarStyle

                    ' CollarStyle 12 places the ruffle and 22 the flounce. Any other code adds
                    ' nothing, since the one-shoulder styles skip the general neckline routine.
                    Case 12 : SymbolName = "OneShoulderRuffle" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 22 : SymbolName = "OneShoulderFlounce" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Sari Blouse One Shoulder"

                Select Case udtStyle.CollarStyle

                    Case 12 : SymbolName = "OneShoulderBackRuffle" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 22 : SymbolName = "OneShoulderBackFlounce" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case Else : Call GetNecklineBackDrawing()

        End Select

        ' Kameez Tunic always gets sleeves, even with SleeveStyle 0. Every other style gets them
        ' only for a positive SleeveStyle.
        Select Case udtStyleText.UStyle

            Case "Kameez Tunic" : Call GetSleeveBackDrawing()
            Case Else
                If udtStyle.SleeveStyle > 0 Then Call GetSleeveBackDrawing()

        End Select

        Select Case udtStyleText.UStyle

            Case "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center", "Sari Blouse Classic", "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse Strapless", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Asymmetrical"

                ' The symbol name joins "EmpireHem" to the HemlineTreatment text, while the
                ' numeric HemlineTreatment code only decides whether it is placed.
                If udtStyle.HemlineTreatment > 0 Then SymbolName = "EmpireHem" & udtStyleText.HemlineTreatment : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kaftan 1", "Kaftan 2", "Kurti", "Kameez Tunic", "Anarkali"

                If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatmentBackDrawing()
                ' Box pleats are drawn only for these five longer styles, and only when SsBoxPleat
                ' is set.
                If udtStyle.SsBoxPleat Then Call GetBackBoxPleatDrawing()

        End Select

        ' Deselecting, showing and then zooming to all leaves the whole finished drawing in view
        ' with nothing selected.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
