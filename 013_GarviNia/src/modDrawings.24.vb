' Draws the front view of the selected garment on the front CAD canvas, then hands off to the
' back-view routines. Pants styles (and Lehenga Skirt) go straight to the pants front and back
' routines. Every other style hides and clears the canvas, then places layers in a fixed order:
' armhole, style-specific bodice, darts and waistline or side and hem shaping, skirt, belt,
' neckline, sleeves, hem treatment and pockets. It then shows and zooms the canvas and draws the
' back. Most steps read the shared style records, the shared SymbolName variable and the anchor
' point dpP0.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.CompilerServices

Partial Module modDrawings

  Friend Sub GetPMB08Drawing()
    Select Case modStructures.udtStyleText.UStyle
      Case "Lehenga Skirt", "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", _
           "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", _
           "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
        ' Bottom-wear styles skip the whole bodice sequence below, including the hide, clear and
        ' zoom of the front canvas, so the pants routine must handle the front canvas itself.
        GetPMB08PantsDrawing()
        Call modDrawingsBack.GetPMB08PantsBackDrawings()
      Case Else
        ' Runs before any symbol is placed because several symbol names below append sLength to
        ' their base name, so the length variables must already hold their values.
        modDrawingsBack.GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Clear the drawing window before placing new elements
        gsDrawFrontCAD.Visible = False 'Set to False to speed up the process of placing new element
        gsDrawFrontCAD.ClearDrawing()

        ' The armhole layer is placed first for every non-pants style, before any style-specific
        ' symbols go on top of it.
        GetArmholeStyleDrawing()
        ' First dispatch places the main body symbol for each special style; styles not listed add
        ' nothing here.
        Select Case modStructures.udtStyleText.UStyle
          Case "Sari Blouse Halter"
            SymbolName = "Jumper"
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
          Case "Sari Blouse One Shoulder"
            SymbolName = "OneShoulder"
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Sleeve style 27 suppresses both right-arm symbols; any other value draws the upper
            ' and lower right arm with the one-shoulder body.
            If modStructures.udtStyle.SleeveStyle <> 27 Then
              SymbolName = "ClassicUpperArmR"
              Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              SymbolName = "ClassicLowerArmR"
              Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
          Case "Sari Blouse Overlapped"
            SymbolName = "SariOverlapped"
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
          Case "Kaftan 1"
            ' The name joins a base, the hemline sweep text and sLength, so a symbol must exist
            ' for every sweep and length pair the user can choose.
            SymbolName = "Kaftan1" & modStructures.udtStyleText.HemlineSweep & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
          Case "Kaftan 2"
            SymbolName = "Kaftan2" & modStructures.udtStyleText.HemlineSweep & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Only options 1 to 4 add a sleeve overlay; any other value leaves the kaftan without
            ' one. For example, Kaftan 2 with option 2 places the Kaftan2 body symbol and then
            ' "Kaftan2Elbow" plus sLength.
            Select Case modStructures.udtStyle.SleeveLenOption
              Case 4 'Long Sleeve
                SymbolName = "Kaftan2Long" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              Case 3
                SymbolName = "Kaftan2Med" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              Case 2 'Elbow Sleeve
                SymbolName = "Kaftan2Elbow" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              Case 1 'Short Sleeve
                SymbolName = "Kaftan2Short" & sLength
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
          Case "Kaftan One Shoulder"
            SymbolName = "OneShoulderBack"
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "KaftanBack" & modStructures.udtStyleText.HemlineSweep & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
          Case "Kaftan Asymmetrical"
            SymbolName = "KaftanBack" & modStructures.udtStyleText.HemlineSweep & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
          Case "Kameez Tunic"
            SymbolName = "Kameez" & modStructures.udtStyleText.HemlineSweep & sLength
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
          Case "Kurti"
            ' Kurti has no body symbol here; its front darts are drawn instead, and its side and
            ' hem shaping follow in the next dispatch.
            GetFrontDartsDrawing()
        End Select

        ' Second dispatch chooses between shaping routines for the long kaftan, kameez and kurti
        ' styles and the full dart and waistline sequence for every other style, Anarkali
        ' included.
        Select Case modStructures.udtStyleText.UStyle
          Case "Kaftan 1", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kurti"
            GetSideShapeDrawing()
            GetHemShapeDrawing()
          Case "Kaftan 2", "Kameez Tunic"
            GetHemShapeDrawing()
          Case "Sari Blouse Pinafore"
            SymbolName = "SariPinafore"
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
          ' Every style not matched above, blouses and Anarkali alike, takes the dart, waistline
          ' and closure steps that follow.
          Case Else

            Select Case modStructures.udtStyleText.UStyle
              ' Strapless matches here and places nothing, so it skips the generic dress front
              ' darts drawn under Case Else.
              Case "Sari Blouse Strapless"

              Case "Katori Blouse Single"
                ' The Katori name is built from the front neckline text, so each neckline choice
                ' needs its own Katori symbol.
                SymbolName = "Katori" & modStructures.udtStyleText.FNeckline
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "EmpireBodiceDart"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              Case "Katori Blouse Double"
                SymbolName = "Katori" & modStructures.udtStyleText.FNeckline
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "KatoriDouble" & modStructures.udtStyleText.FNeckline
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Only dart option 3 adds the waist piece for the double Katori.
                If modStructures.udtStyle.FDarts = 3 Then
                  SymbolName = "KatoriDoubleWaist"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
              Case "Katori Blouse Center"
                SymbolName = "KatoriCenter"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "EmpireBodiceDart"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              Case Else
                Call GetDressFrontDartsDrawing()
            End Select

            ' A curved empire dart is added only when the waist style is 2 (curved) and at least
            ' one front torso dart is set.
            If modStructures.udtStyle.FWaistStyle = 2 Then
              If modStructures.udtStyle.NumFTorsoDarts > 0 Then 'Front darts
                SymbolName = "EmpireBodiceDartCurved"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              End If
            End If

            'Side, center and armscye dart
            If modStructures.udtStyle.FDarts = 19 Then
              SymbolName = "SideDart"
              Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              SymbolName = "CenterDart"
              Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
            If modStructures.udtStyle.FDarts = 20 Then
              Select Case modStructures.udtStyleText.UStyle
                ' The one-shoulder blouse takes the right-side armscye dart so it matches its
                ' right-arm-only layout.
                Case "Sari Blouse One Shoulder"
                  SymbolName = "ArmscyeDartR"
                Case Else
                  SymbolName = "ArmscyeDart"
              End Select
              Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              SymbolName = "SideDart"
              Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              SymbolName = "CenterDart"
              Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If

            Select Case modStructures.udtStyleText.UStyle
              ' Strapless again matches and places nothing, so it never gets the single bodice
              ' dart below.
              Case "Sari Blouse Strapless"

              Case Else
                Select Case modStructures.udtStyle.FDarts
                  ' For these dart options, exactly one torso dart adds the empire bodice dart;
                  ' zero or several add nothing here.
                  Case 0, 1, 4, 5, 19, 20
                    If modStructures.udtStyle.NumFTorsoDarts = 1 Then
                      SymbolName = "EmpireBodiceDart"
                      Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                End Select
            End Select

            ' Value 1 is fitted and 2 unfitted, matching the belt comments below; any other value
            ' places no upper side symbol.
            Select Case modStructures.udtStyle.WaistFit
              Case 1
                SymbolName = "EmpireFittedUpperSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              Case 2
                SymbolName = "EmpireUnfittedUpperSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
            ' Waistline and closure symbols are drawn only for length option 3; every other length
            ' gets neither.
            Select Case modStructures.udtStyle.ULength
              Case 3 'Above knee
                Select Case modStructures.udtStyle.FWaistStyle
                  Case 2 'Curved
                    Select Case modStructures.udtStyle.WaistFit
                      Case 1
                        SymbolName = "EmpireFittedWaistlineCurved"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                      Case 2
                        SymbolName = "EmpireUnfittedWaistlineCurved"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    ' The curved-waist closure symbol is picked by closure type; closures other
                    ' than 1 to 3 place nothing.
                    Select Case modStructures.udtStyle.UClosure
                      Case 1 'Single button
                        SymbolName = "SngEmpireCurved"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                      Case 2 'Double button
                        SymbolName = "DblEmpireCurved"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                      Case 3 'Zip
                        SymbolName = "ZipEmpireCurved"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                  ' Non-curved waists get the straight waistline and no closure symbol in this
                  ' branch.
                  Case Else
                    Select Case modStructures.udtStyle.WaistFit
                      Case 1
                        SymbolName = "EmpireFittedWaistline"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                      Case 2
                        SymbolName = "EmpireUnfittedWaistline"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                End Select
            End Select

        End Select

        ' Only Anarkali adds skirt layers here; the empire styles above already carry their lower
        ' body in earlier symbols.
        Select Case modStructures.udtStyleText.UStyle
          Case "Anarkali"
            Select Case modStructures.udtStyleText.LStyle
              ' Fitted Anarkali skirts get both upper and lower side symbols, unfitted only the
              ' upper one; lower styles outside this list get no side symbol.
              Case "Circle", "Classic", "Gored", "Handkerchief", "Panel"
                Select Case modStructures.udtStyle.WaistFit
                  Case 1
                    SymbolName = "FittedUpperSide" 'Front 
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                  Case 2
                    SymbolName = "UnfittedUpperSide"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            End Select

            ' Classic and Gored lower styles also get the hem shape before the skirt itself is
            ' drawn.
            Select Case modStructures.udtStyleText.LStyle
              Case "Classic", "Gored"
                Call GetHemShapeDrawing()
            End Select

            ' The skirt is drawn for every Anarkali, whatever its lower style.
            Call GetDressSkirtDrawing()
        End Select


        ' The belt layer depends on both waist style and fit, and then adds a closure symbol in
        ' the same way as the waistline step.
        If modStructures.udtStyle.BeltedFront = True Then
          Select Case modStructures.udtStyle.FWaistStyle
            Case 2
              Select Case modStructures.udtStyle.WaistFit
                Case 1 'Fitted
                  SymbolName = "EmpireBeltCurved"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2   'Unfitted                    
                  SymbolName = "EmpireUnfittedBeltCurved"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              End Select
              Select Case modStructures.udtStyle.UClosure
                Case 1
                  SymbolName = "SngEmpireBeltCurved"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                  SymbolName = "DblEmpireBeltCurved"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                  SymbolName = "ZipEmpireBeltCurved"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              End Select
            Case Else
              Select Case modStructures.udtStyle.WaistFit
                Case 1 'Fitted
                  ' The fitted straight-waist belt varies with the hemline sweep text, so a belt
                  ' symbol is needed for each sweep value.
                  SymbolName = "EmpireBelt" & modStructures.udtStyleText.HemlineSweep
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2 'Unfitted
                  SymbolName = "EmpireUnfittedBeltCurved"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              End Select

              Select Case modStructures.udtStyle.UClosure
                Case 1
                  SymbolName = "SngEmpireBelt"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                  SymbolName = "DblEmpireBelt"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                  SymbolName = "ZipEmpireBelt"
                  Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              End Select
          End Select
        End If

        ' Neckline dispatch: pinafore places nothing, one-shoulder styles may add a ruffle (collar
        ' 12) or flounce (collar 22), strapless uses its own neckline routine, and all others use
        ' the general neckline routine.
        Select Case modStructures.udtStyleText.UStyle
          Case "Sari Blouse Pinafore"

          Case "Kaftan One Shoulder"
            Select Case modStructures.udtStyle.CollarStyle
              Case 12
                SymbolName = "OneShoulderBackRuffle" 'Self Ruffles
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              Case 22 'Self Ruffles
                SymbolName = "OneShoulderBackFlounce"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
          Case "Sari Blouse One Shoulder"
            Select Case modStructures.udtStyle.CollarStyle
              Case 12
                SymbolName = "OneShoulderRuffle" 'Self Ruffles
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
              Case 22
                SymbolName = "OneShoulderFlounce" 'Self Ruffles
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
          Case "Sari Blouse Strapless"
            GetStraplessNecklineDrawing()
          Case Else
            ' GetNecklineDrawing has been modified to get the BACK neck for Tunics and Kaftan Asymmetrical
            Call GetNecklineDrawing()
        End Select

        ' Kameez Tunic always gets sleeves; every other style gets them only when a sleeve style
        ' above zero is chosen.
        Select Case modStructures.udtStyleText.UStyle
          Case "Kameez Tunic"
            Call GetSleeveDrawing()
          Case Else
            If modStructures.udtStyle.SleeveStyle > 0 Then Call GetSleeveDrawing()
        End Select


        Select Case modStructures.udtStyleText.UStyle
          Case "Sari Blouse Classic", "Sari Blouse Sundress", "Sari Blouse Halter", _
               "Sari Blouse Off Shoulder", "Sari Blouse Strapless", "Sari Blouse One Shoulder", _
               "Sari Blouse Asymmetrical", "Katori Blouse Single", "Katori Blouse Double", _
               "Katori Blouse Center"

            ' Blouse styles place a single hem symbol whose name ends in the hemline treatment
            ' text, and only when the numeric treatment is above zero.
            If modStructures.udtStyle.HemlineTreatment > 0 Then
              SymbolName = "EmpireHem" & modStructures.udtStyleText.HemlineTreatment
              Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
          ' Longer garments draw their hem treatment through a routine and may also get a front
          ' box pleat.
          Case "Kaftan 1", "Kaftan 2", "Kameez Tunic", "Kurti", "Anarkali"
            If modStructures.udtStyle.HemlineTreatment > 0 Then
              Call GetHemlineTreatment()
            End If

            If modStructures.udtStyle.SsBoxPleat = True Then
              Call GetFrontBoxPleatDrawing()
            End If
        End Select


        ' Upper pockets are drawn once if any of the eight pocket fields is above zero, not once
        ' per pocket.
        If (modStructures.udtStyle.Pocket1 > 0 Or modStructures.udtStyle.Pocket2 > 0 Or modStructures.udtStyle.Pocket3 > 0 Or modStructures.udtStyle.Pocket4 > 0 Or modStructures.udtStyle.Pocket5 > 0 Or modStructures.udtStyle.Pocket6 > 0 Or modStructures.udtStyle.Pocket7 > 0 Or modStructures.udtStyle.Pocket8 > 0) Then
          Call GetUpperPocketDrawing()
        End If


        If (modStructures.udtStyle.LPocket > 0) Then
          Call GetLowerPocketDrawing()
        End If

        ' Finishing runs only after every layer is placed: deselect the placed elements, show the
        ' canvas again and zoom to fit the whole drawing.
        gsDrawFrontCAD.DeSelectAll() 'Deselect the selection when placing element
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view is built only after the front is complete and visible.
        Call modDrawingsBack.GetPMB08BackDrawing()
    End Select

  End Sub

End Module
