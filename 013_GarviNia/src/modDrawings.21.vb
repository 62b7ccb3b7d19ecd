' Builds the front sketch of a garment by picking symbol names from the style fields in udtStyle
' and udtStyleText and passing each one, with dpP0, to PlaceDrawingSymbolBP. GetPMB05Drawing is
' the entry point: it reads the length values, hides and clears gsDrawFrontCAD, and calls
' GetArmholeStyleDrawing. It then runs the darts, neckline, body, overlay, sleeve, hemline and
' pocket steps in a fixed order. At the end it shows and zooms the front canvas and hands off to
' GetPMB05BackDrawing. The module-level SymbolName is overwritten before every placement, so each
' name is used only by the call right after it.
Imports CADEngineCameo.NET
Imports System.Drawing.Drawing2D
Partial Module modDrawings

#Region "Front Drawings"
  ''' <summary>
  ''' Resolves the armhole symbols through nested Select Case blocks in a fixed priority: collar
  ''' style, then sleeve style, then upper style text, then sleeve style again, then front neckline,
  ''' and last the armhole type. An empty Case places nothing and stops any lower level from being
  ''' reached.
  ''' </summary>
  Friend Sub GetArmholeStyleDrawing()
    Select Case udtStyle.CollarStyle
      ' Collar styles 52 and 54 place no armhole symbol at all.
      Case 52, 54
      ' Collar 53 always gets the upper and lower arm pair, whatever the sleeve or style settings
      ' are.
      Case 53
        SymbolName = "ClassicUpperArm"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        SymbolName = "ClassicLowerArm"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
      Case Else
        Select Case udtStyle.SleeveStyle
          ' Sleeve styles 27, 50 and 51 suppress the armhole symbol for every upper style.
          Case 27, 50, 51
          Case Else
            Select Case udtStyleText.UStyle
              Case "Bustier", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", _
                   "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse Pinafore", _
                   "Sari Blouse Strapless", "Kaftan 1", "Kaftan 2", "Kaftan One Shoulder", _
                   "Kameez Tunic", "Square Hemline Top", "Kimono Yoke with Pleats", "Oversized Kimono", _
                   "One Shoulder", "Bias Cut Slip", "Kimono Robe", "Sundress", "Strapped", _
                   "Strapless", "Off Shoulder", "Asian", "Criss Cross", "Victorian", "Jeans", "Poncho", "Tie Top"

              ' The asymmetrical kaftan draws a shoulder and the right-hand arm variants instead
              ' of the plain pair.
              Case "Kaftan Asymmetrical"
                SymbolName = "ClassicShoulder"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ClassicUpperArmR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ClassicLowerArmR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

              Case "Princess with Inset Panel"
                SymbolName = "SquareArm"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

              Case Else
                Select Case udtStyle.SleeveStyle
                  ' Sleeve styles 7 and 31 take the Classic symbol before the neckline is
                  ' considered.
                  Case 7, 31
                    SymbolName = "Classic"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                  Case Else
                    Select Case udtStyle.FNeckline
                      Case 23
                        SymbolName = "ClassicUpperArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicLowerArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                      Case 22
                        ' For neckline 22, the upper arm is drawn only when a sleeve is chosen
                        ' (SleeveStyle > 0), while the lower arm depends only on the upper style.
                        If udtStyle.SleeveStyle > 0 Then
                          SymbolName = "ClassicUpperArm"
                          PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        If udtStyleText.UStyle <> "Sundress" Then
                          SymbolName = "ClassicLowerArm"
                          PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                      Case Else
                        ' This is the last fallback, keyed on armhole type. A type not listed
                        ' here, for example 0 or 6, draws nothing.
                        Select Case udtStyle.ArmholeType
                          Case 1
                            SymbolName = "Classic"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                          Case 2
                            SymbolName = "Casual"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                          Case 3, 11
                            SymbolName = "Jumper"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                          Case 10
                            SymbolName = "SquareArm"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                          Case 4
                            ' Type 4 draws nothing for the Jumper upper style. Otherwise collars
                            ' 19 and 20 pick the sailor variant and any other collar picks the
                            ' plain sleeveless symbol.
                            If udtStyleText.UStyle <> "Jumper" Then
                              Select Case udtStyle.CollarStyle
                                Case 19, 20
                                  SymbolName = "SleevelessSailor"
                                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                  SymbolName = "Sleeveless"
                                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                              End Select
                            End If
                          Case 5
                            SymbolName = "StraightArm"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End Select
                End Select
            End Select
        End Select
    End Select
  End Sub

  Friend Sub GetPMB05Drawing()

    ' Runs first because later steps read iLength and sLength to build length-specific names, for
    ' example "DeepVee" + sLength.
    Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
    ' The canvas stays hidden while it is cleared and every symbol is placed. It is made visible
    ' again only after the pockets are drawn.
    gsDrawFrontCAD.Visible = False
    gsDrawFrontCAD.ClearDrawing()

    ' The armhole goes first, so the Dolman symbols below are added on top of it.
    Call GetArmholeStyleDrawing()

    Select Case udtStyleText.Silhouette
      Case "Dolman"
        SymbolName = "Kimono"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        SymbolName = "Dolman"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
    End Select

    ' Deep Vee and X Yoke skip the front darts and get their own symbols in the overlay step.
    Select Case udtStyleText.UStyle
      Case "Deep Vee", "X Yoke"
      Case Else
        Call GetFrontDartsDrawing()
    End Select

    ' These three styles skip the standard neckline.
    Select Case udtStyleText.UStyle
      Case "Oversized Kimono", "Pleated Crossover", "Yoked with Placket"
      Case Else
        Call GetNecklineDrawing()
    End Select

    ' The lower style decides the body. Classic draws the side and hem shape, with exceptions.
    ' Trimmed builds its names from the trim type. Any other value is handed to
    ' GetPMB05NoWaistSkirtDrawing.
    Select Case udtStyleText.LStyle
      Case "Classic"
        Select Case udtStyleText.UStyle
          Case "Square Hemline Top"
          Case "Princess with Inset Panel"
            Call GetSideShapeDrawing()
            ' Inset panel 3 omits the hem shape; that panel later receives "InsetPanelPleats" +
            ' sLength.
            If udtStyle.InsetPanel = 3 Then
            Else
              Call GetHemShapeDrawing()
            End If
          Case "Kimono Yoke with Pleats", "Pleated Crossover", "Princess Pleats", "Yoked with Placket"
            Call GetSideShapeDrawing()
          Case Else
            Call GetSideShapeDrawing()
            Call GetHemShapeDrawing()
        End Select
      Case "Trimmed"
        ' WaistFit 2 appends the udtStyleText.WaistFit text to the trim type, and the trailing +
        ' "" adds nothing. Any other value gives, for example, "Fringe" + "Fitted" =
        ' "FringeFitted".
        Select Case udtStyle.WaistFit
          Case 2
            SymbolName = udtStyleText.TrimType + udtStyleText.WaistFit + ""
          Case Else
            SymbolName = udtStyleText.TrimType + "Fitted"
        End Select
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        ' Fringe is the only trim type that also draws the side and hem shape.
        Select Case udtStyleText.TrimType
          Case "Fringe"
            Call GetSideShapeDrawing()
            Call GetHemShapeDrawing()
        End Select
        ' A second trim symbol is placed, this time chosen by length.
        SymbolName = udtStyleText.TrimType + sLength
        PlaceDrawingSymbolBP(SymbolName, dpP0)
      Case Else
        Call GetPMB05NoWaistSkirtDrawing()
    End Select

    ' Adds the style-specific overlays on top of the body. Where WaistFit is tested, 2 selects the
    ' Unfitted name and every other value selects the Fitted one.
    Select Case udtStyleText.UStyle
      Case "Chevron"
        Select Case udtStyle.WaistFit
          Case 2
            SymbolName = "ChevronUnfitted"
          Case Else
            SymbolName = "ChevronFitted"
        End Select
        PlaceDrawingSymbolBP(SymbolName, dpP0)
      Case "Curved Yokes"
        SymbolName = "CurvedYokes"
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Deep Plunge"
        SymbolName = "OpenShort"
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Deep Vee"
        SymbolName = "DeepVee"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        SymbolName = "DeepVee" + sLength
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Diamond Chemise"
        Select Case udtStyle.WaistFit
          Case 2
            SymbolName = "DiamondChemiseUnfitted"
          Case Else
            SymbolName = "DiamondChemiseFitted"
        End Select
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Diamond Insets"
        SymbolName = "DiamondInsetFront"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        SymbolName = "DiamondInsetsUnfitted"
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Kimono Yoke with Pleats"
        SymbolName = "KimonoPleats" + sLength
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Oversized Kimono"
        SymbolName = "OversizedKimono"
        PlaceDrawingSymbolBP(SymbolName, dpP0)


      Case "Pleated Crossover"
        SymbolName = "PleatedCrossover" + sLength
        PlaceDrawingSymbolBP(SymbolName, dpP0)


      Case "Pie Wedge Top"
        Select Case udtStyle.WaistFit
          Case 2
            SymbolName = "WedgeTopUnfitted"
          Case Else
            SymbolName = "WedgeTopFItted"
        End Select
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Princess Pleats"
        SymbolName = "PrincessPleats" + sLength
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Princess with Inset Panel"
        SymbolName = "PrincessInset" + sLength
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        ' Inset panel 2 adds gathers and 3 adds length-specific pleats. Any other value adds
        ' nothing beyond the PrincessInset symbol.
        Select Case udtStyle.InsetPanel
          Case 2
            SymbolName = "InsetPanelGathers"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
          Case 3
            SymbolName = "InsetPanelPleats" + sLength
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

      Case "Scoop and Swoop"
        SymbolName = "ScoopSwoop"
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Square Hemline Top"
        SymbolName = "SquareHemlineTop"
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "Teardrop Insets"
        SymbolName = "TeardropInsetFront"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        SymbolName = "TeardropInsetsUnfitted"
        PlaceDrawingSymbolBP(SymbolName, dpP0)

      Case "X Yoke"
        SymbolName = "XYoke"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        ' X Yoke adds the PrincessInset length symbol only when iLength is 3.
        Select Case iLength
          Case 3
            SymbolName = "PrincessInset" + sLength
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

      Case "Yoked with Shirring"
        ' YokeStyle 2 gives the curved shirred yoke, and any other value gives the vee.
        Select Case udtStyle.YokeStyle
          Case 2
            SymbolName = "CurvedShirredYoke"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
          Case Else
            SymbolName = "VeeShirredYoke"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

      Case "Yoked with Placket"
        SymbolName = "YokedPlacket" + sLength
        PlaceDrawingSymbolBP(SymbolName, dpP0)

    End Select

    ' The kimono styles never draw sleeves. Other styles draw them only when SleeveStyle is
    ' positive.
    Select Case udtStyleText.UStyle
      Case "Kimono Yoke with Pleats", "Oversized Kimono"
      Case Else
        If udtStyle.SleeveStyle > 0 Then Call GetSleeveDrawing()
    End Select

    ' The hemline treatment is drawn only for a positive HemlineTreatment value.
    If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatment()

    ' A positive value in any of the eight upper pocket fields triggers a single
    ' GetUpperPocketDrawing call.
    If (udtStyle.Pocket1 > 0) Or (udtStyle.Pocket2 > 0) Or (udtStyle.Pocket3 > 0) Or _
       (udtStyle.Pocket4 > 0) Or (udtStyle.Pocket5 > 0) Or (udtStyle.Pocket6 > 0) Or _
       (udtStyle.Pocket7 > 0) Or (udtStyle.Pocket8 > 0) Then
      Call GetUpperPocketDrawing()
    End If

    If udtStyle.LPocket > 0 Then Call GetLowerPocketDrawing()

    ' Deselection, showing the canvas and zooming happen only after every front symbol has been
    ' placed.
    Call gsDrawFrontCAD.DeSelectAll()
    gsDrawFrontCAD.Visible = True
    Call gsDrawFrontCAD.ZoomAllTool()

    ' The back drawing starts only after the front canvas is finished and visible.
    Call GetPMB05BackDrawing()

  End Sub

#End Region

End Module
