' Builds the front view of a jumpsuit on gsDrawFrontCAD by stacking named symbols at dpP0, chosen
' from the settings in udtStyle and udtStyleText, and then hands off to the back-view routines.
' GetJumpsuitDrawing places the bodice base, style overlays, darts, side shape, neckline, pants,
' sleeves and pockets, in that order. GetJumpsuitPantsDrawing is called from it to add the crotch,
' leg and hemline symbols. Both call GetDrawingLength first because several symbol names are built
' by appending sLength and sPantLeg. The canvas is hidden while symbols are placed and made
' visible again before each back drawing is started.
Imports CADEngineCameo

Partial Module modDrawings

    Friend Sub GetJumpsuitDrawing()
        GetDrawingLength(iLength, sLength, sPantLeg) 'Get length of garment to accommadate appropriate length symbols

        ' The canvas is hidden during placement and cleared here, so symbols from an earlier
        ' drawing do not remain; the pants routine does not clear it and draws on top of this
        ' bodice.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()

        'Bodice
        'Upper most symbol always visible in lower level
        If udtStyle.SleeveStyle = 7 Or udtStyle.SleeveStyle = 6 Then
            ' Sleeve styles 6 and 7 force the Classic base whatever ArmholeType holds.
            SymbolName = "Classic"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Else
            ' An ArmholeType outside 1 to 5 places no base symbol at all.
            Select Case udtStyle.ArmholeType  'Establish base drawing for jumpsuit
                Case 1 'Classic
                    SymbolName = "Classic"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2 'Casual
                    SymbolName = "Casual"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 3 'Dolman
                    ' A Dolman armhole on a Leotard or Bodysuit uses the Classic base; every other
                    ' style gets StraightArm.
                    If udtStyleText.UStyle = "Leotard" Or udtStyleText.UStyle = "Bodysuit" Then
                        SymbolName = "Classic"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "StraightArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case 4 'Sleeveless
                    SymbolName = "Sleeveless"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 5 'Straight Arm
                    SymbolName = "StraightArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' These overlays sit on top of the base symbol; a Dolman style places both the Kimono and
        ' the Dolman symbols.
        Select Case udtStyleText.UStyle
            Case "Dolman"
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Kimono"
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Overalls"
                SymbolName = "Overalls"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Closures 1 and 2 add a matching jumpsuit extension, while 3 and any other value
                ' add PantCrotch instead.
                Select Case udtStyle.UClosure
                    Case 1
                        SymbolName = "SngOveralls"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngJumpsuitExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "DblOveralls"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "DblJumpsuitExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "ZipOveralls"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PantCrotch"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "NoClosureOveralls"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PantCrotch"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Leotard"
                SymbolName = "FittedUpperSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                'this handles underarms on fitted styles
                GetLeotardLegStyleDrawing()
        End Select


        ' Oversized and Bodysuit are left out of this list but appear in the next one, so they get
        ' side shaping without front darts.
        Select Case udtStyleText.UStyle
            Case "Classic", "Tee Shirt", "Tank", "Dolman", "Kimono", "Raglan"
                GetFrontDartsDrawing()
        End Select


        Select Case udtStyleText.UStyle
            Case "Classic", "Tee Shirt", "Tank", "Dolman", "Kimono", "Oversized", "Raglan", "Bodysuit"
                GetSideShapeDrawing()
        End Select

        ' A Bodysuit passes both this test and the next one, so GetNecklineDrawing is called twice
        ' for it.
        If udtStyleText.UStyle <> "Overalls" Then
            GetNecklineDrawing()
        End If

        'this handles other styles making not a full neckline (no sleeves)
        If udtStyleText.UStyle = "Bodysuit" Then
            GetNecklineDrawing()
        End If

        ' A Leotard has its legs drawn by GetLeotardLegStyleDrawing above, so the pants symbols
        ' are skipped for it.
        If udtStyleText.UStyle <> "Leotard" Then
            GetJumpsuitPantsDrawing()
        End If

        If udtStyle.SleeveStyle > 0 Then
            GetSleeveDrawing()
        End If


        'If jumpsuit has any upperpockets selected
        If udtStyle.Pocket1 > 0 Or
            udtStyle.Pocket2 > 0 Or
            udtStyle.Pocket3 > 0 Or
            udtStyle.Pocket4 > 0 Or
            udtStyle.Pocket5 > 0 Or
            udtStyle.Pocket6 > 0 Or
            udtStyle.Pocket7 > 0 Or
            udtStyle.Pocket8 > 0 Then
            ' A nonzero value in any of the eight upper pocket slots leads to one call, which
            ' places all of the upper pockets.
            GetUpperPocketDrawing()
        End If

        If udtStyle.LPocket > 0 Then
            GetLowerPocketDrawing()
        End If

        ' ZoomAllTool runs both before and after the canvas is shown again.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.ZoomAllTool()

        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view is drawn only after the front view is complete.
        GetJumpsuitBackDrawing()
    End Sub

    ''' <summary>
    ''' Adds the pant portion to the front canvas and then draws the matching back pants.
    ''' </summary>
    Friend Sub GetJumpsuitPantsDrawing()
        GetDrawingLength(iLength, sLength, sPantLeg) 'Get length of garment to accommadate appropriate length symbols

        ' The canvas is not cleared here, so these symbols are added to what is already drawn.
        gsDrawFrontCAD.Visible = False

        ' With FDarts 1 to 4, a PantLenOption of 1 to 4 picks the leg by sLength; otherwise, with
        ' PantLenOption 5 and PantLegStyle 3, the name is "Trousers" followed by sPantLeg.
        Select Case udtStyle.FDarts
            Case 1, 2, 3, 4
                SymbolName = "PrincessPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.PantLenOption
                    Case 1, 2, 3, 4
                        SymbolName = "Trousers" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case udtStyle.PantLegStyle
                            Case 2, 4
                                SymbolName = "TrousersTapered"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "Trousers" & sPantLeg
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select
            Case Else
                'Non darted style
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' For undarted styles a leg symbol is placed only when CrotchCut is 2; any other
                ' value leaves just FrontCrotch.
                Select Case udtStyle.CrotchCut
                    Case 2 'Only crotch leg if seperate
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4
                                SymbolName = "Trousers" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        SymbolName = "TrousersTapered"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "Trousers" & sPantLeg
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                        End Select
                End Select

        End Select

        ' Here only PantLenOption 1 to 3 use the Pants name, so option 4 falls to the Slack
        ' branch, giving "Slack" followed by sPantLeg and then sLength.
        If udtStyle.PantsHemline <> 3 And udtStyle.PantsHemline <> 5 Then 'not Traditional or Stirrup style
            Select Case udtStyle.PantLenOption
                Case 1, 2, 3
                    SymbolName = "Pants" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "Slack" & sPantLeg & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' The hemline drawing runs whatever PantsHemline holds, including 3 and 5.
        GetPantsHemlineDrawing()
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.ZoomAllTool()

        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' Draws the back pants view after the front pants view is shown.
        GetJumpsuitPantsBackDrawing()

    End Sub

End Module
