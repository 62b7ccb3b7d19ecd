' Builds the front view of a blouse drawing on the gsDrawFrontCAD control and then starts the back
' view. The control is hidden and cleared, and the length and closure values are gathered first. A
' run of separate Select blocks on the style text then adds the body symbols, front darts, side
' and hem shape, and neckline, in that order. After that, flags and counts on udtStyle add pleats,
' yoke, sleeves, hem treatment and pockets. The module-level fields below are shared scratch state
' for these steps.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET.CADStructuresNet
Imports PLUSManaged

Partial Module modDrawings
    ''' <summary>
    ''' Insertion point passed to every PlaceDrawingSymbolBP call in this routine; nothing here
    ''' assigns it.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    ''' <summary>
    ''' Reused scratch name: each branch sets it immediately before the placement that reads it.
    ''' </summary>
    Dim SymbolName As String
    ''' <summary>
    ''' Passed together with the string fields to GetDrawingLength; of these, only sClosure is read
    ''' again in this routine.
    ''' </summary>
    Dim iLength As Integer
    Dim sLength As String
    Dim sPantLeg As String
    Dim sClosure As String
    Dim sBClosure As String
    Dim sWaistFit As String
    Dim sSleeveLength As String

    ''' <summary>
    ''' Drawing routines follow a fixed order, so later symbols are added on top of the body chosen
    ''' earlier.
    ''' </summary>
    Friend Sub GetBlouseDrawing()
        'THIS SUBROUTINE WILL CALL MOST OF THE DRAWING ROUTINES PERTENANT TO EACH PART
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()
        ' Must run before the style Select, because sClosure is joined into the Formal Vest and
        ' Classic Vest symbol names.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        GetArmholeStyleDrawing()
        ' Places the main body symbols. Styles not listed here, such as "Classic", place nothing
        ' in this block and rely on the later blocks.
        Select Case udtStyleText.UStyle
            Case "Tie Top", "Tie Front"
                SymbolName = "TieBlouse"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Dress Shirt"
                SymbolName = "ShirtTailFrontShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ShirtTailBackShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Formal Vest"
                ' A neckline of 12 uses the shawl symbol with the closure as a prefix; every other
                ' neckline puts the closure after "FormalVest".
                Select Case udtStyle.FNeckline
                    Case 12
                        SymbolName = sClosure & "FormalVestShawl"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FormalVest" & sClosure
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Caftan"
                SymbolName = "Caftan"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Mock Wrap"
                ' The waist fit text is appended as is, so each possible text value needs a
                ' matching symbol.
                SymbolName = "MockWrap" & udtStyleText.WaistFit
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Classic Vest", "Pinafore Vest"
                SymbolName = "ClassicVest" & sClosure
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Bolero Vest"
                SymbolName = "Bolero"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Halter"
                ' Halter reuses the Jumper body symbol.
                SymbolName = "Jumper"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Crop Top"
                SymbolName = "CropTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CropTopHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Criss Cross"
                ' Waist fit 2 takes the unfitted symbols, flared when HemlineSweep is 2. Other
                ' waist fits branch on whether there are front darts.
                Select Case udtStyle.WaistFit
                    Case 2
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                SymbolName = "CrissCrossUnfittedFlared"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CrissCrossUnfittedStraight"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 0
                                SymbolName = "CrissCross" & udtStyleText.WaistFit & "Straight"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CrissCrossSideDart"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' Collar styles 12 and 22 keep the side dart but leave out the
                                ' extra darts symbol.
                                If udtStyle.CollarStyle <> 12 And udtStyle.CollarStyle <> 22 Then
                                    SymbolName = "CrissCrossDarts"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select

                End Select
            Case "Dolman"
                ' Dolman places the Kimono base first and then adds the Dolman symbol on top.
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Kimono"
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Jumper"
                Select Case udtStyle.CollarStyle
                    Case 19, 20
                        SymbolName = "JumperSailor"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Jumper"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Waistband"
                SymbolName = "WaistbandTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Bustier"

                ' Closure 3 selects the front-zipper corset; any other closure gets the plain
                ' paneled corset.
                Select Case udtStyle.UClosure
                    Case 3
                        SymbolName = "PaneledCorsetFrontZipper"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "PaneledCorset"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Victorian"
                SymbolName = "VictorianSheath"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Twist"
                SymbolName = "TwistTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Peplum"
                GetPeplumDrawing()
        End Select
        ' Peplum has its own dart routine; only the listed styles get the general front darts.
        Select Case udtStyleText.UStyle
            Case "Peplum"
                GetPeplumFrontDarts()
            Case "Classic", "Tee Shirt", "Crop Top", "Mock Wrap", "Yoked", "Raglan", "Sundress", "Halter", "Sleeveless", "Criss Cross", "Dolman", "Kimono", "Jumper", "Tie Top", "Twist", "Dress Shirt", "Side Placket", "Casual Shirt"
                GetFrontDartsDrawing()

        End Select

        Select Case udtStyleText.UStyle
            Case "Classic", "Tee Shirt", "Sleeveless", "Mock Wrap", "Yoked", "Tank", "Swing", "Sundress", "Halter", "Peasant", "Criss Cross", "Dolman", "Raglan", "Kimono", "Jumper", "Tie Top", "Twist", "Side Placket"
                ' Dart setting 11 replaces the side and hem routines with fixed flared side and
                ' hem symbols.
                Select Case udtStyle.FDarts
                    Case 11
                        SymbolName = "UnfittedFlaredUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UnfittedFlaredLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredHemShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        GetSideShapeDrawing()
                        ' Closure 11 keeps the side shape but skips the hem shape.
                        If udtStyle.UClosure <> 11 Then GetHemShapeDrawing()
                End Select
            Case "Casual Shirt", "Oversized Shirt"
                GetSideShapeDrawing()
                If udtStyle.UClosure <> 11 Then GetHemShapeDrawing()
            Case "Dress Shirt"
                ' Dress Shirt gets only the side shape; its hem comes from the shirt-tail symbols
                ' placed above.
                GetSideShapeDrawing()
            Case "Caftan"
                SymbolName = "StraightHemShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Criss Cross and Ballerina use their own neckline routine. A Formal Vest with neckline 12
        ' already got its shawl symbol earlier. The inner list of styles gets no neckline routine.
        Select Case udtStyleText.UStyle
            Case "Criss Cross", "Ballerina"
                GetCrissCrossDrawing()
            Case "Formal Vest"
                If udtStyle.FNeckline <> 12 Then GetNecklineDrawing()
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Peasant", "Bolero Vest", "Twist", "Mock Wrap", "Bustier", "Victorian"
                    Case Else
                        GetNecklineDrawing()
                End Select
        End Select

        ' Any one of the three pleat flags is enough to draw the front pleats.
        If udtStyle.CFBoxPleat = True Or udtStyle.FKickPleat = True Or udtStyle.SsBoxPleat = True Then
            GetFrontBoxPleatDrawing()
        End If

        If udtStyle.FYoke Then GetYokeFrontDrawing()

        ' Sleeves are drawn only for a positive sleeve style, so 0 means sleeveless.
        If udtStyle.SleeveStyle > 0 Then GetSleeveDrawing()

        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatment()
        ' A single call covers all pockets, made when at least one pocket setting is positive.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or _
udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
            GetUpperPocketDrawing()
        End If
        ' Selection is cleared before the control is shown, and the zoom then fits everything
        ' placed.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' Runs only after the front is complete and visible.
        GetBlouseBackDrawing()
    End Sub

End Module
