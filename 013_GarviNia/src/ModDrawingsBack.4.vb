' Builds the back view of a jumpsuit on the gsDrawBackCAD canvas by choosing named symbols from
' the style settings in udtStyle, udtStyleText and udtSetting and placing each at dpP0 through
' PlaceBackDrawingSymbolBP. GetJumpsuitBackDrawing clears the canvas and layers the bodice:
' armhole, upper style, darts and side seams, waistline, then neckline. It then calls
' GetJumpsuitPantsBackDrawing for the lower body and adds yoke and sleeve drawings before showing
' the result. SymbolName is reassigned before every placement, so each name is built just before
' it is used.
Option Strict Off
Option Explicit On
Partial Module modDrawingsBack

    Friend Sub GetJumpsuitBackDrawing()

        ' The canvas stays hidden while it is cleared and rebuilt, and is shown again only after
        ' every symbol has been placed.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()
        ' The armhole is drawn first, before any style-specific symbols are layered over it.
        GetArmholeStyleBackDrawing()
        ' Upper styles not listed here, such as Classic, place nothing in this block. Dolman
        ' places both the Kimono and the Dolman symbols.
        Select Case udtStyleText.UStyle
            Case "Dolman" : SymbolName = "Kimono" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Kimono" : SymbolName = "Kimono" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Overalls" : SymbolName = "OverallsBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' The names are built from the WaistFit text. For example, a WaistFit of Fitted gives
            ' FittedUpperSide and FittedLowerSide.
            Case "Coveralls" : SymbolName = udtStyleText.WaistFit & "UpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = udtStyleText.WaistFit & "LowerSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Jumper"
                Select Case udtStyle.CollarStyle
                    ' Collar styles 19 and 20 swap the Jumper symbol for the sleeveless sailor
                    ' back.
                    Case 19, 20 : SymbolName = "SleevelessBSailor" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else : SymbolName = "Jumper" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Straight Arm" : SymbolName = udtStyleText.WaistFit & "UpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = udtStyleText.WaistFit & "LowerSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Strapped"
                SymbolName = "ClassicLowerArm" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Strap styles 1, 2 and 3 all add WideStraps. Any other strap style leaves only
                ' the lower arm symbol.
                Select Case udtStyle.StrapStyle
                    Case 1 : SymbolName = "WideStraps" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 : SymbolName = "WideStraps" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 : SymbolName = "WideStraps" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "One Shoulder" : SymbolName = "OneShoulderBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Asian" : SymbolName = "ClassicShoulder" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.SleeveStyle
                    ' Sleeve style 27 keeps only the shoulder and skips both arm symbols.
                    Case 27
                    Case Else : SymbolName = "ClassicUpperArm" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicLowerArm" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Victorian" : SymbolName = "VictorianBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Criss Cross" : SymbolName = "ClassicShoulder" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ClassicUpperArm" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ClassicLowerArm" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Empire darts (FDarts 11) choose a blouson by ULength: 1 gives Blouson, 2 or 3 give
        ' EmpireBlouson, and 4 gives DropBlouson. Any other length places nothing.
        Select Case udtStyle.FDarts
            Case 11 'empire darts
                Select Case udtStyle.ULength
                    Case 1 : SymbolName = "Blouson" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 : SymbolName = "EmpireBlouson" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 : SymbolName = "EmpireBlouson" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4 : SymbolName = "DropBlouson" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                Select Case udtStyleText.UStyle
                    ' Only these upper styles get darts and side seams from this block. Styles
                    ' such as Coveralls or Straight Arm rely on the symbols they placed earlier.
                    Case "Classic", "Sleeveless", "Tee Shirt", "Yoked", "Halter", "Sundress", "Raglan", "Dolman", "Kimono", "Jumper", "Tie Top", "Strapless", "Off Shoulder", "Asian", "One Shoulder"
                        Select Case udtStyle.ULength
                            ' At length 3, darts are drawn only for Classic or Gathered lower
                            ' styles. The side seam is chosen by the numeric WaistFit, 1 or 2; any
                            ' other value places none.
                            Case 3
                                Select Case udtStyleText.LStyle
                                    Case "Classic", "Gathered" : Call GetDressBackDartsDrawing()
                                End Select
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        Select Case udtStyleText.LStyle
                                            ' A Gathered lower style switches the fitted side seam
                                            ' to its empire variant.
                                            Case "Gathered" : SymbolName = "EmpireFittedUpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else : SymbolName = "FittedUpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case 2
                                        Select Case udtStyle.LStyle
                                            ' Here the numeric LStyle codes 4 and 7 select the
                                            ' empire variant, unlike the text test used for
                                            ' WaistFit 1.
                                            Case 4, 7 : SymbolName = "EmpireUnfittedUpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else : SymbolName = "UnfittedUpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            ' Every other length always gets darts and a side seam named from the
                            ' WaistFit text. Sleeve styles 22 and 23 prefix the name with Kimono.
                            Case Else
                                Call GetDressBackDartsDrawing()
                                Select Case udtStyle.SleeveStyle
                                    Case 22, 23 : SymbolName = "Kimono" & udtStyleText.WaistFit & "UpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else : SymbolName = udtStyleText.WaistFit & "UpperSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                        End Select
                End Select
        End Select
        ' The waistline depends on ULength. Lengths other than 1, 2 and 3 get no waistline symbol.
        Select Case udtStyle.ULength
            Case 1
                ' At length 1, FittedWaistline is placed for FDarts 0 to 10, 12 and 13. Empire
                ' darts (11), and any value outside these, place nothing.
                Select Case udtStyle.FDarts
                    Case 0 : SymbolName = "FittedWaistline" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 11
                    Case 8, 9, 10, 12, 13 : SymbolName = "FittedWaistline" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1, 2, 3, 4, 5, 6, 7 : SymbolName = "FittedWaistline" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 2
                ' Only the empire waistline depends on the dart test. FittedWaistline on the next
                ' line is placed for every length-2 style.
                If udtStyle.FDarts <> 11 Then SymbolName = "EmpireFittedWaistline" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedWaistline" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Midriff styles other than these three texts add no midriff detail.
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered" : SymbolName = "MidriffGathers" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "Pleated" : SymbolName = "MidriffPleats" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "Cummerbund" : SymbolName = "MidriffCummerbund" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 3
                ' At length 3, the empire waistline is skipped only for empire darts.
                Select Case udtStyle.FDarts
                    Case 11
                    Case Else : SymbolName = "EmpireFittedWaistline" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' The neckline is chosen by upper style. Overalls and Peasant get no neckline symbol, and
        ' Halter uses its own routine.
        Select Case udtStyleText.UStyle
            Case "Halter"
                Call GetHalterNecklineBackDrawing()
            Case "Overalls", "Peasant"
            Case "Strapless"
                SymbolName = "StraplessBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraplessBackPrincess" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The strapless closure depends on BClosure: 0 gives open, 1 gives zip and 3 gives
                ' the Sng variant. Other values add no closure symbol.
                Select Case udtStyle.BClosure
                    Case 0 : SymbolName = "FOpenStrapless" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 : SymbolName = "StraplessSngBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1 : SymbolName = "StraplessZipBack" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Strapless backs also get a neckline extension after the closure.
                Call GetNecklineExtensionBackDrawing()
            Case Else
                Call GetNecklineBackDrawing()
        End Select
        ' The pants are drawn after the bodice, so their symbols are layered on top of the waist
        ' and side seams.
        Call GetJumpsuitPantsBackDrawing()
        ' The yoke is drawn only when BYoke is true.
        If udtStyle.BYoke Then Call GetYokeBackDrawing()

        ' A SleeveStyle of 0 or less means no sleeve drawing.
        If udtStyle.SleeveStyle > 0 Then Call GetSleeveBackDrawing()

        ' Symbols are deselected before the canvas is shown, and it is zoomed last so the view
        ' fits everything placed.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub
    '--------------------------------------------
    'GetJumpsuitPantsBackDrawing
    'Purpose: Get Jumpsuit Pants Back Drawing
    'Calls     : GetDrawingLength
    '			PlaceBackDrawingSymbolBP()
    '			GetPantsBackHemlineDrawing
    '--------------------------------------------

    Friend Sub GetJumpsuitPantsBackDrawing()

        ' This runs before any placement because sLength and sPantLeg, both passed here, are
        ' concatenated into symbol names below.
        Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)


        ' A lower style not listed here places no pants body; only the hemline below is drawn.
        Select Case udtStyleText.LStyle
            Case "Culottes"
                SymbolName = "BackCrotch" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedLowerSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The length suffix comes from sLength. For example, an sLength of Long would give
                ' CulottesLong.
                SymbolName = "Culottes" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Classic", "Princess"
                Select Case udtStyleText.UStyle
                    ' These upper styles get only the crotch. Called from GetJumpsuitBackDrawing,
                    ' Coveralls and Straight Arm have already placed a LowerSide symbol, and
                    ' Overalls its own back.
                    Case "Overalls", "Coveralls", "Straight Arm" : SymbolName = "BackCrotch" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else : SymbolName = "FittedLowerSide" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "BackCrotch" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.PantLenOption
                    ' Length options 1 to 3 use the generic Pants name. Other options prefix the
                    ' name with the leg text in sPantLeg.
                    Case 1, 2, 3 : SymbolName = "Pants" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else : SymbolName = sPantLeg & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Crotch cut 2 adds a trouser overlay. Length options 1 to 4 pick it by length;
                ' otherwise it is picked by leg style, with styles 2 and 4 using the tapered
                ' symbol.
                Select Case udtStyle.CrotchCut
                    Case 2
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4 : SymbolName = "Trousers" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4 : SymbolName = "TrousersTapered" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else : SymbolName = "Trousers" & sPantLeg : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
                ' At ULength 0, back dart styles 5 to 8 add a princess seam, using the hip-hugger
                ' form when SsDrop is positive, plus the same trouser symbol rules. This test is
                ' separate from the Princess check that follows.
                If udtStyle.ULength = 0 Then
                    Select Case udtStyle.BDarts
                        Case 5, 6, 7, 8
                            If udtSetting.SsDrop > 0 Then
                                SymbolName = "PrincessHipHugger" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "PrincessWaist" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                            Select Case udtStyle.PantLenOption
                                Case 1, 2, 3, 4 : SymbolName = "Trousers" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4 : SymbolName = "TrousersTapered" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else : SymbolName = "Trousers" & sPantLeg : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
                End If
                ' A Princess lower style always gets the princess seam and trouser symbol,
                ' whatever its dart or crotch settings.
                If udtStyleText.LStyle = "Princess" Then
                    If udtSetting.SsDrop > 0 Then
                        SymbolName = "PrincessHipHugger" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "PrincessWaist" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3, 4 : SymbolName = "Trousers" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            Select Case udtStyle.PantLegStyle
                                Case 2, 4 : SymbolName = "TrousersTapered" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else : SymbolName = "Trousers" & sPantLeg : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If
            Case "Gathered"
                SymbolName = "BackCrotch" : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Gathered pants use the EmpirePegTop symbol for the chosen length over the back
                ' crotch.
                SymbolName = "EmpirePegTop" & sLength : Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
        ' The hemline is added for every lower style, including ones that placed no pants body.
        Call GetPantsBackHemlineDrawing()

        ' Only selection is cleared here; visibility and zoom are left to the caller.
        gsDrawBackCAD.DeSelectAll()


    End Sub
End Module
