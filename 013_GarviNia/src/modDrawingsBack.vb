' Builds the back view of a blouse pattern on the gsDrawBackCAD canvas by placing named drawing
' symbols chosen from the current style settings. GetBlouseBackDrawing hides and clears the
' canvas, fills the length fields, then runs four Select Case passes over udtStyleText.UStyle in a
' fixed order: body symbols, darts, side and hem shaping, and neckline. After those passes it adds
' pleats, yoke, sleeves and hemline treatment when their flags are set. It then shows the canvas
' and zooms it to fit. Every placement passes the same dpP0 point, so all symbols share one
' insertion origin.
Option Strict Off
Option Explicit On

Partial Module modDrawingsBack
	''' <summary>
	''' Filled by GetDrawingLength along with the string fields below.
	''' </summary>
	Private iLength As Integer
	Private SymbolName As String
	Private dpP0 As modStructures.Point2d

    ''' <summary>
    ''' Length suffix read after GetDrawingLength runs; it is appended to symbol names such as
    ''' "SsPlacket" and "PrincessPanel" to pick the variant that matches the garment length.
    ''' </summary>
    Private sLength As String

    ''' <summary>
    ''' Filled by GetDrawingLength but not read by the routine below.
    ''' </summary>
    Private sPantLeg As String
    Private sClosure As String
    Private sBClosure As String
    Private sWaistFit As String
    Private sSleeveLength As String

    ''' <summary>
    ''' Redraws the whole back view from scratch on each call, so it can be rerun whenever a style
    ''' setting changes.
    ''' </summary>
    Friend Sub GetBlouseBackDrawing()
        ' The canvas stays hidden while symbols are added and is shown again only after the last
        ' placement.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' Must run before the passes below, because sLength feeds into the symbol names built
        ' there.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        GetArmholeStyleBackDrawing()

        ' First pass places body symbols. Styles not listed here, such as "Classic", get no body
        ' symbol in this pass and are built only by the later passes.
        Select Case udtStyleText.UStyle
            Case "Tie Top", "Tie Front"

                SymbolName = "TieBlouseBack" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Dress Shirt"

                SymbolName = "ArmscyeCasualStraightYoke" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "ShirtTailBackShort" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Caftan"
                SymbolName = "Caftan" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Pinafore Vest"

                SymbolName = "PinaforeVestBack" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Classic Vest"

                SymbolName = "ClassicVestBack" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Bolero Vest"
                SymbolName = "BoleroBack" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Crop Top"

                SymbolName = "CropTop" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "CropTopHem" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Dolman places the Kimono base first and then the Dolman symbol on the same origin.
            Case "Dolman"
                SymbolName = "Kimono" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Dolman" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kimono"
                SymbolName = "Kimono" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Jumper"
                ' Collar styles 19 and 20 switch the jumper to the sailor variant; every other
                ' collar value uses the plain jumper symbol.
                Select Case udtStyle.CollarStyle
                    Case 19, 20
                        SymbolName = "SleevelessBSailor" 'Make, place the symbol
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Jumper" 'Make, place the symbol
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Waistband"
                SymbolName = "WaistbandTopBack" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Bustier"
                ' A back closure value of 1 selects the zipper corset; any other value gets the
                ' plain paneled back.
                Select Case udtStyle.BClosure
                    Case 1
                        SymbolName = "PaneledCorsetBackZipper" 'Make, place the symbol
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "PaneledCorsetBack" 'Make, place the symbol
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Victorian"
                Select Case udtStyle.BClosure
                    ' Here closure 3 selects the "Sng" sheath, and every other closure value falls
                    ' back to the zipper sheath.
                    Case 3
                        SymbolName = "SngVictorianSheathBack" 'Make, place the symbol
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "ZipVictorianSheathBack" 'Make, place the symbol
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Peplum"
                GetPeplumBackDrawing() ' Overrides the clsStructure
            Case "Side Placket"
                SymbolName = "SsPlacketUpperSide" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "SsPlacketLowerSide" 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Three symbols are placed: upper side, lower side, and a placket whose name ends
                ' in the current sLength.
                SymbolName = "SsPlacket" & sLength 'Make, place the symbol
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Second pass handles darts. "Tank" and "Peasant" are missing from this list, so they get
        ' no back darts, while "Peplum" has its own dart routine.
        Select Case udtStyleText.UStyle
            Case "Peplum"
                GetPeplumBackDartsDrawing() ' Overrides the clsStructure
            Case "Classic",
                "Tee Shirt",
                "Sleeveless",
                "Mock Wrap",
                "Yoked",
                "Swing",
                "Sundress",
                "Halter",
                "Criss Cross",
                "Dolman",
                "Raglan",
                "Kimono",
                "Jumper",
                "Tie Top",
                "Twist",
                "Dress Shirt",
                "Side Placket",
                "Casual Shirt"
                'without ChestDartsBack waist darts only
                If udtStyle.FDarts = 10 Then
                    ' FDarts value 10 adds a short princess panel plus one sized by sLength;
                    ' GetBackDartsDrawing still runs afterward either way.
                    SymbolName = "PrincessPanelShort" 'darts
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)


                    SymbolName = "PrincessPanel" & sLength 'darts
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                GetBackDartsDrawing() ' Overrides the clsStructure

        End Select

        ' Third pass shapes the side seams and hem for the listed styles only; vests, bustier,
        ' Victorian and peplum skip it.
        Select Case udtStyleText.UStyle
            Case "Classic",
                "Tee Shirt",
                "Sleeveless",
                "Mock Wrap",
                "Yoked",
                "Tank",
                "Swing",
                "Sundress",
                "Halter",
                "Peasant",
                "Criss Cross",
                "Dolman",
                "Raglan",
                "Kimono",
                "Jumper",
                "Tie Top",
                "Twist",
                "Side Placket",
                "Casual Shirt" ,
                "Oversized Shirt",
		"Dress Shirt",
                "Caftan"

                Select Case udtStyleText.UStyle
                    Case "Casual Shirt", "Oversized Shirt"
                        GetSideShapeBackDrawing()
                        ' Hem shaping is drawn only when no train is set, that is when TrainStyle
                        ' is 0.
                        If udtStyle.TrainStyle = 0 Then GetHemShapeBackDrawing()

                    Case "Dress Shirt" 'No Hem Shape
                        GetSideShapeBackDrawing()

                    Case "Caftan"
                        SymbolName = "StraightHemShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        'without Flare Hem shape and Godets
                        If udtStyle.FDarts = 11 Then
                            SymbolName = "UnfittedFlaredUpperSide" 'flared from waist
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "UnfittedFlaredLowerSide" 'flared from waist
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "FlaredHemShort" 'flare
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            GetSideShapeBackDrawing()

                            ' Hem shaping is skipped when the hemline uses godets or a train is
                            ' set, leaving those treatments to define the hem.
                            If udtStyleText.HemlineTreatment <> "Godets" And udtStyle.TrainStyle = 0 Then GetHemShapeBackDrawing() 'Overrides the clsStructure
                        End If
                End Select
        End Select

        ' Fourth pass: halter styles use their own neckline, the listed styles draw none, and
        ' every other style gets the standard back neckline.
        Select Case udtStyleText.UStyle
            Case "Halter"
                GetHalterNecklineBackDrawing()
            Case "Bolero Vest", "Pinafore Vest", "Peasant", "Bustier", "Victorian"
                'Do Nothing
            Case Else
                GetNecklineBackDrawing()
        End Select

        ' Any one of the three pleat flags is enough to call the pleat routine once.
        If udtStyle.CbBoxPleat Or udtStyle.BKickPleat Or udtStyle.SsBoxPleat Then GetBackBoxPleatDrawing()
        If udtStyle.BYoke Then
            GetYokeBackDrawing()
        End If
        ' A sleeve style or hemline treatment of 0 means none, so only positive values add those
        ' symbols.
        If udtStyle.SleeveStyle > 0 Then GetSleeveBackDrawing() 'Overrides the clsStructure
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing() 'Overrides the clsStructure

        ' Clears any selection left by the placements, shows the canvas, and zooms so the whole
        ' drawing fits.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub

End Module
