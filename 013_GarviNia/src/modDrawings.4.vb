' Builds the front view of a jumpsuit on the gsDrawFrontCAD canvas by placing named drawing
' symbols at dpP0. Each symbol name is chosen from the numeric selections in udtStyle and their
' text forms in udtStyleText. GetJumpsuitDrawing hides and clears the canvas, then lays down the
' armhole, body outline, darts or blouson, waistline and neckline or closure, followed by the
' yoke, pants, sleeves and pockets. It then shows and zooms the canvas and goes on to the back
' view. GetJumpsuitPantsDrawing runs inside that sequence and adds the lower half, ending with the
' hemline. Both methods build names in the shared SymbolName, often by joining a base name to
' sLength, sPantLeg, sClosure or the waist-fit text.
Imports System
Imports System.Math
Imports CADEngineCameo.NET
Imports GarviNia.modFunctions
Imports GarviNia.modFunctionCalls
Imports GarviNia.modStructures

Partial Module modDrawings
'Jumpsuit Functions

    Friend Sub GetJumpsuitDrawing

' The canvas stays hidden while it is cleared and every symbol is placed; it is made visible and
' zoomed only at the end of this method.
gsDrawFrontCAD.Visible = False

'Erases drawing area
gsDrawFrontCAD.ClearDrawing

'VELROVEX6zm
GetArmholeStyleDrawing

'Gets the body outline based on body style.
Select Case udtStyleText.UStyle

    ' The body outline is chosen by the text of the upper style. Upper styles not listed here,
    ' such as "Classic", place no outline in this block. "Dolman" stacks the Kimono symbol under
    ' its own.
    Case "Halter"
        SymbolName = "Jumper"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

    Case "Dolman"
        SymbolName = "Kimono"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

        SymbolName = "Dolman"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

    Case "Kimono"
        SymbolName = "Kimono"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

    Case "Overalls"
        SymbolName = "Overalls"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

    Case "Coveralls"
        ' The name is joined from the waist-fit text, so a WaistFit text of "Fitted" places
        ' "FittedUpperSide" and then "FittedLowerSide". "Oversized" and "Straight Arm" below use
        ' the same pair.
        SymbolName = udtStyleText.WaistFit & "UpperSide"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

        SymbolName = udtStyleText.WaistFit & "LowerSide"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

    Case "Jumper"
        Select Case udtStyle.CollarStyle
            ' Collar styles 19 and 20 switch the outline to the sailor variant; every other collar
            ' uses the plain Jumper symbol.
            Case 19, 20
                SymbolName = "JumperSailor"
                PlaceDrawingSymbolBP( SymbolName, dpP0)
            Case Else
                SymbolName = "Jumper"
                PlaceDrawingSymbolBP( SymbolName, dpP0)
        End Select

    Case "Oversized"
        SymbolName = udtStyleText.WaistFit & "UpperSide"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

        SymbolName = udtStyleText.WaistFit & "LowerSide"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

    Case "Strapped"
        SymbolName = "ClassicLowerArm"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

        SymbolName = "WideStraps"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

    Case "One Shoulder"
        SymbolName = "OneShoulder"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

    Case "Asian"
        SymbolName = "ClassicShoulder"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

        Select Case udtStyle.SleeveStyle
            ' Arm symbols are added for every sleeve style except 27, which keeps only the
            ' shoulder and neck symbols.
            Case Is <> 27
                SymbolName = "ClassicUpperArm"
                PlaceDrawingSymbolBP( SymbolName, dpP0)

                SymbolName = "ClassicLowerArm"
                PlaceDrawingSymbolBP( SymbolName, dpP0)
        End Select

        Select Case udtStyle.CollarStyle
            ' Collar style 0 gets the jewel-neck variant of the Asian outline.
            Case 0
                SymbolName = "AsianJewelNeck"
                PlaceDrawingSymbolBP( SymbolName, dpP0)
            Case Else
                SymbolName = "Asian"
                PlaceDrawingSymbolBP( SymbolName, dpP0)
        End Select

    Case "Straight Arm"
        SymbolName = udtStyleText.WaistFit & "UpperSide"
        PlaceDrawingSymbolBP( SymbolName, dpP0)

        SymbolName = udtStyleText.WaistFit & "LowerSide"
        PlaceDrawingSymbolBP( SymbolName, dpP0)
End Select

' Front dart style 11 replaces darts with a blouson chosen by upper length: 1 is waist, 2 and 3
' share the empire blouson, and 4 is dropped. Any other length places no blouson.
If udtStyle.FDarts = 11 Then
  Select Case udtStyle.ULength
     Case 1
       SymbolName = "Blouson"
       PlaceDrawingSymbolBP( SymbolName, dpP0)
     Case 2
       SymbolName = "EmpireBlouson"
       PlaceDrawingSymbolBP( SymbolName, dpP0)
     Case 3
       SymbolName = "EmpireBlouson"
       PlaceDrawingSymbolBP( SymbolName, dpP0)
     Case 4
       SymbolName = "DropBlouson"
       PlaceDrawingSymbolBP( SymbolName, dpP0)
  End Select
Else
  ' Dart and upper-side symbols are added only for the upper styles listed. "Coveralls",
  ' "Overalls", "Oversized", "Strapped" and "Straight Arm" get none here.
  Select Case udtStyleText.UStyle
    Case "Classic", "Sleeveless", "Tee Shirt", "Yoked", "Halter", "Sundress", "Raglan", "Dolman", "Kimono", "Jumper", "Tie Top", "Strapless", "Off Shoulder", "Asian", "One Shoulder"
     'place dart symbols
      If udtStyle.ULength = 3 Then
        ' At upper length 3, darts are drawn only when the lower style is Classic or Gathered.
        If udtStyleText.LStyle = "Classic" OrElse udtStyleText.LStyle = "Gathered" Then
          GetDressFrontDartsDrawing
        End If


        ' The upper side follows the numeric waist fit. With 1, a Gathered lower style takes the
        ' empire fitted symbol. With 2, lower styles 4 and 7 take the empire unfitted symbol, and
        ' any other lower style takes a name built from the waist-fit text. Other waist-fit values
        ' add no upper side.
        Select Case udtStyle.WaistFit
           Case 1
             If udtStyleText.LStyle = "Gathered" Then
               SymbolName = "EmpireFittedUpperSide"
               PlaceDrawingSymbolBP( SymbolName, dpP0)
             Else 'Classic
               SymbolName ="FittedUpperSide"
               PlaceDrawingSymbolBP( SymbolName, dpP0)
             End If
           Case 2 'unfitted top
             Select Case udtStyle.LStyle
               Case 4, 7 'gathered, princess
                 SymbolName = "EmpireUnfittedUpperSide"
                 PlaceDrawingSymbolBP( SymbolName, dpP0)
               Case Else
                 SymbolName = udtStyleText.WaistFit & "UpperSide"
                 PlaceDrawingSymbolBP( SymbolName, dpP0)
             End Select
         End Select
      Else
          ' At any length other than 3, darts are always drawn. The upper side is fitted, with the
          ' kimono variant for sleeve styles 22 and 23.
          GetDressFrontDartsDrawing
          Select Case udtStyle.SleeveStyle
          Case 22, 23 'no movement, two piece
              SymbolName = "KimonoFittedUpperSide"
              PlaceDrawingSymbolBP( SymbolName, dpP0)
          Case Else
              SymbolName = "FittedUpperSide"
              PlaceDrawingSymbolBP( SymbolName, dpP0)
          End Select
      End If
    End Select
End If

' The waistline follows upper length. Length 1 places FittedWaistline for dart styles 0–10, 12 and
' 13, but none for 11 because the blouson already marks the waist. Dart values outside 0–13 also
' place none. Length 0 or any unlisted length adds no waistline here.
Select Case udtStyle.ULength
    Case 1
        Select Case udtStyle.FDarts
            Case 0
              SymbolName = "FittedWaistline"
              PlaceDrawingSymbolBP( SymbolName, dpP0)
            Case 11
            Case 8, 9, 10, 12, 13
              SymbolName = "FittedWaistline"
              PlaceDrawingSymbolBP( SymbolName, dpP0)
            Case 1, 2, 3, 4, 5, 6, 7
              SymbolName = "FittedWaistline"
              PlaceDrawingSymbolBP( SymbolName, dpP0)
          End Select
  Case 2
      ' At length 2, the empire seam is skipped under a blouson, but the natural waistline is
      ' always placed below it.
      If udtStyle.FDarts <> 11 Then
        SymbolName = "EmpireFittedWaistline"
        PlaceDrawingSymbolBP( SymbolName, dpP0)
      End If

      SymbolName = "FittedWaistline"
      PlaceDrawingSymbolBP( SymbolName, dpP0)

      ' A midriff symbol is added only for the Gathered, Pleated or Cummerbund texts; any other
      ' midriff text adds nothing.
      Select Case udtStyleText.MidriffStyle
        Case "Gathered"
          SymbolName = "MidriffGathers"
          PlaceDrawingSymbolBP( SymbolName, dpP0)
            Case "Pleated"
                SymbolName = "MidriffPleats"
                PlaceDrawingSymbolBP( SymbolName, dpP0)
            Case "Cummerbund"
                SymbolName = "MidriffCummerbund"
                PlaceDrawingSymbolBP( SymbolName, dpP0)

      End Select

    Case 3
      ' At length 3, only the empire waistline is drawn, and it is left out when dart style 11 has
      ' already placed an empire blouson.
      Select Case udtStyle.FDarts
        Case 11

           Case Else
          SymbolName = "EmpireFittedWaistline"
          PlaceDrawingSymbolBP( SymbolName, dpP0)
      End Select
End Select

Select Case udtStyleText.UStyle
    Case "Overalls"
      ' Overalls with closure 1, 2 or 3 take a name prefixed by the sClosure text. Any other
      ' closure value, including 0, takes the no-closure symbol.
      Select Case udtStyle.UClosure
         Case 1
           SymbolName = sClosure & "Overalls"
           PlaceDrawingSymbolBP( SymbolName, dpP0)
         Case 2
           SymbolName = sClosure & "Overalls"
           PlaceDrawingSymbolBP( SymbolName, dpP0)
         Case 3
           SymbolName = sClosure & "Overalls"
           PlaceDrawingSymbolBP( SymbolName, dpP0)
         Case Else
           SymbolName = "NoClosureOveralls"
           PlaceDrawingSymbolBP( SymbolName, dpP0)
      End Select

    Case "Strapless"
      GetStraplessNecklineDrawing

    ' One Shoulder, Peasant and Victorian draw no separate neckline, and Strapless uses its own
    ' routine. Every other upper style falls to GetNecklineDrawing.
    Case "One Shoulder"

    Case "Peasant", "Victorian"

    Case Else
      GetNecklineDrawing
End Select

'gets yoke drawing if necessary
If udtStyle.FYoke = True Then
  GetYokeFrontDrawing
End If

'gets jumpsuit pants drawing
GetJumpsuitPantsDrawing

'gets sleeve drawing if necessary
If udtStyle.SleeveStyle > 0 Then
  GetSleeveDrawing
End If

'gets upper pocket drawing if necessary
If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Then
  ' Or evaluates all eight pocket fields, and a positive value in any one of them draws the upper
  ' pockets.
  GetUpperPocketDrawing
End If

'gets lower pocket drawing if necessary
If udtStyle.LPocket > 0 Then
  GetLowerPocketDrawing
End If

' Selection is cleared before the canvas is shown. ZoomAllTool then fits the view to everything
' placed above.
gsDrawFrontCAD.DeSelectAll

gsDrawFrontCAD.Visible = True
gsDrawFrontCAD.ZoomAllTool

' The back view is drawn only after the front is complete and visible.
GetJumpsuitBackDrawing
End Sub
    ''' <summary>
    ''' Adds the lower half of the front view. The symbols depend on the lower style text, the pant
    ''' length option, the leg style, the crotch cut and the princess settings.
    ''' </summary>
    Friend Sub GetJumpsuitPantsDrawing()

        ' The length and leg names used below come from sLength and sPantLeg as they stand after
        ' this call.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        Select Case udtStyleText.LStyle
            Case "Culottes"
                ' Culottes always get their own lower side and crotch, with the leg symbol named
                ' "Culottes" followed by the length text.
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP( SymbolName, dpP0)

                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP( SymbolName, dpP0)

                SymbolName = "Culottes" & sLength
                PlaceDrawingSymbolBP( SymbolName, dpP0)

            ' "Coveralls", "Oversized" and "Straight Arm" already placed a LowerSide symbol in the body
            ' outline, and "Overalls" its own outline, so only the crotch is added for them.
            Case "Classic", "Princess"
                Select Case udtStyleText.UStyle
                    Case "Overalls", "Coveralls", "Oversized", "Straight Arm"
                        SymbolName = "FrontCrotch"
                        PlaceDrawingSymbolBP( SymbolName, dpP0)

                    Case Else
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP( SymbolName, dpP0)

                        SymbolName = "FrontCrotch"
                        PlaceDrawingSymbolBP( SymbolName, dpP0)
                End Select

                ' Length options 1–3 use the generic "Pants" leg plus the length text. Every other
                ' option joins the leg-style text to the length text.
                Select Case udtStyle.PantLenOption
                    Case 1, 2, 3
                        SymbolName = "Pants" & sLength
                        PlaceDrawingSymbolBP( SymbolName, dpP0)
                    Case Else
                        SymbolName = sPantLeg & sLength
                        PlaceDrawingSymbolBP( SymbolName, dpP0)
                End Select

                ' Crotch cut 2 adds a trouser overlay. Options 1–4 name it by length, and note the
                ' range here includes 4, unlike the leg choice above. Otherwise leg styles 2 and 4
                ' use the tapered symbol, and the rest are named by leg style.
                Select Case udtStyle.CrotchCut
                    Case 2
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4
                                SymbolName = "Trousers" & sLength
                                PlaceDrawingSymbolBP( SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        SymbolName = "TrousersTapered"
                                        PlaceDrawingSymbolBP( SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "Trousers" & sPantLeg
                                        PlaceDrawingSymbolBP( SymbolName, dpP0)
                                End Select

                        End Select
                End Select

                'VELROVEX6ym
                If udtStyle.ULength = 0 Then
                    ' With no upper length and dart styles 8, 9, 12 or 13, princess seams are
                    ' drawn. The hip-hugger form is used when SsDrop is above zero, otherwise the
                    ' waist form, followed by the same trouser overlay rules as crotch cut 2.
                    Select Case udtStyle.FDarts
                        Case 8, 9, 12, 13
                            If udtSetting.SsDrop > 0 Then
                                SymbolName = "PrincessHipHugger"
                                PlaceDrawingSymbolBP( SymbolName, dpP0)
                            Else
                                SymbolName = "PrincessWaist"
                                PlaceDrawingSymbolBP( SymbolName, dpP0)
                            End If

                            Select Case udtStyle.PantLenOption
                                Case 1, 2, 3, 4
                                    SymbolName = "Trousers" & sLength
                                    PlaceDrawingSymbolBP( SymbolName, dpP0)
                                Case Else
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4
                                            SymbolName = "TrousersTapered"
                                            PlaceDrawingSymbolBP( SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "Trousers" & sPantLeg
                                            PlaceDrawingSymbolBP( SymbolName, dpP0)
                                    End Select

                           End Select
                    End Select


                End If

                ' The Princess lower style adds the same seam and overlay choices whatever the
                ' upper length or dart style.
                If udtStyleText.LStyle = "Princess" Then
                    If udtSetting.SsDrop > 0 Then
                        SymbolName = "PrincessHipHugger"
                        PlaceDrawingSymbolBP( SymbolName, dpP0)
                    Else
                        SymbolName = "PrincessWaist"
                        PlaceDrawingSymbolBP( SymbolName, dpP0)
                    End If

                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3, 4
                            SymbolName = "Trousers" & sLength
                            PlaceDrawingSymbolBP( SymbolName, dpP0)
                        Case Else
                            Select Case udtStyle.PantLegStyle
                                Case 2, 4
                                    SymbolName = "TrousersTapered"
                                    PlaceDrawingSymbolBP( SymbolName, dpP0)
                                Case Else
                                    SymbolName = "Trousers" & sPantLeg
                                    PlaceDrawingSymbolBP( SymbolName, dpP0)
                            End Select

                    End Select
                End If

            ' Gathered pants place a crotch and an empire peg-top leg named by length, with no
            ' lower side symbol.
            Case "Gathered"
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP( SymbolName, dpP0)

                SymbolName = "EmpirePegTop" & sLength
                PlaceDrawingSymbolBP( SymbolName, dpP0)
        End Select

        ' The hemline is drawn for every lower style, including texts that matched none of the
        ' cases above.
        GetPantsHemlineDrawing

        ' Leaves nothing selected when control returns to GetJumpsuitDrawing, which goes on to
        ' sleeves and pockets.
        gsDrawFrontCAD.DeSelectAll
    End Sub

End Module
