' Builds the front view of a shirt, vest or tank on the gsDrawFrontCAD canvas by placing named
' drawing symbols chosen from the style settings in udtStyle and udtStyleText. GetShirtDrawing
' fetches the garment length first, then hides and clears the canvas. It then places an armhole
' symbol, body-shape symbols per style name, side shape and hem, darts, yoke, neckline, hemline
' treatment, sleeves and pockets, in that order. Afterwards it shows and zooms the canvas and
' hands off to GetShirtBackDrawing. The module-level fields SymbolName, dpP0 and iLength are
' shared by every step.
Imports BribeDor.modStructures
Imports CADEngineCameo
Imports System.Data.SqlServerCe

Partial Module modDrawings
    ''' <summary>
    ''' Scratch holder for the symbol name. Each branch sets it just before calling
    ''' PlaceDrawingSymbolBP, so afterwards it holds the last symbol placed.
    ''' </summary>
    Dim SymbolName As String
    ''' <summary>
    ''' Insertion point passed unchanged to every PlaceDrawingSymbolBP call here; this routine never
    ''' assigns it.
    ''' </summary>
    Dim dpP0 As Point2d

    ''' <summary>
    ''' Length code compared against 3 and 2 by the Sweatshirt, Caftan and Panel Shirt branches; any
    ''' other value counts as the short variant.
    ''' </summary>
    Dim iLength As Integer = 0
    Dim sLength, sPantLeg, sSleeveLength As String
    Friend Sub GetShirtDrawing()

        ' Runs before any symbol is chosen, because the later length-based branches read iLength.
        GetDrawingLength(iLength, sLength, sPantLeg)

        ' The canvas stays hidden while symbols are added and is shown again only after all front
        ' and pocket parts are placed.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()

        ' Sleeve style 6 or 7 overrides ArmholeType with the Classic cap. This test comes before
        ' the Formal Vest check, so a Formal Vest with sleeve style 6 or 7 still gets the Classic
        ' symbol.
        If udtStyle.SleeveStyle = 7 Or udtStyle.SleeveStyle = 6 Then
            'draw Classic Cap
            SymbolName = "Classic"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        ElseIf udtStyleText.UStyle = "Formal Vest" Then
            ' Any other Formal Vest jumps past all armhole symbols to the label below.
            GoTo SkipArmhole
        Else
            ' Types 3 and 5 both place StraightArm. A value outside 1 to 5 places no armhole
            ' symbol at all.
            Select Case udtStyle.ArmholeType
                Case 1
                    SymbolName = "Classic"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "Casual"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 3 'Straight arm
                    SymbolName = "StraightArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    SymbolName = "Sleeveless"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 5
                    SymbolName = "StraightArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

            End Select
        End If
SkipArmhole:

        ' Chooses body-shape symbols by exact style name. Styles not listed, such as Classic or
        ' Tee Shirt, place nothing in this block.
        Select Case udtStyleText.UStyle
            Case "Sweatshirt"
                ' Example: iLength 2 gives StraightRibbingKnee, while 0 or 1 both fall to
                ' StraightRibbingShort.
                Select Case iLength
                    Case 3 'Long
                        SymbolName = "StraightRibbingLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2 'Knee
                        SymbolName = "StraightRibbingKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "StraightRibbingShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select
            Case "Dress Shirt"
                SymbolName = "DressShirtYoke"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Banded Tank"

                ' HemlineSweep 1 picks a shape by WaistFit (3 gives Unfitted, 2 gives SemiFitted,
                ' anything else gives Fitted). A value of 2 gives Flared; any other sweep places
                ' no tank symbol.
                Select Case udtStyle.HemlineSweep 'Waist curve
                    Case 1 'Inc
                        Select Case udtStyle.WaistFit
                            Case 3 'Relaxed
                                SymbolName = "BandedTankUnfitted"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BandedTankSemiFitted"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Contact/Form
                                SymbolName = "BandedTankFitted"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2 'Flared
                        SymbolName = "BandedTankFlared"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Caftan"
                Select Case iLength
                    Case 3
                        SymbolName = "CaftanLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CaftanKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "CaftanShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Formal Vest"


                'Front Neckline
                Select Case udtStyle.FNeckline
                    ' Shawl neckline: closure 2 gives the double symbol and 3 the zip. Closure 1
                    ' and any unmatched value both give SngFormalVestShawl.
                    Case 11 '11 = Shawl
                        Select Case udtStyle.UClosure 'Closure 12/19/17
                            Case 1
                                SymbolName = "SngFormalVestShawl"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                'SngFormalVestDbl
                                SymbolName = "SngFormalVestDbl"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ZipFormalVestShawl"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SngFormalVestShawl"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        ' Non-shawl vests: closure 5 gives the Hid symbol. Any value other than 2,
                        ' 3 or 5 falls back to FormalVestSng.
                        Select Case udtStyle.UClosure
                            Case 1
                                SymbolName = "FormalVestSng"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FormalVestDbl"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FormalVestZip"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "FormalVestHid"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FormalVestSng"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            Case "Classic Vest"
                ' Same closure mapping as the non-shawl Formal Vest, using ClassicVest symbols.
                Select Case udtStyle.UClosure
                    Case 1
                        SymbolName = "ClassicVestSng"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "ClassicVestDbl"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "ClassicVestZip"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 5
                        SymbolName = "ClassicVestHid"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "ClassicVestSng"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Bolero Vest"
                SymbolName = "Bolero"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


                'SPECIALTY STYLES
            Case "Dolman"
                'Dolman
                SymbolName = "Kimono"
                ' Dolman places two symbols, the Kimono shape first and then the Dolman symbol
                ' with it.
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


            Case "Kimono"
                SymbolName = "Kimono"
                'Kimono
                PlaceDrawingSymbolBP(SymbolName, dpP0)


            Case "Hoodie"
                'Hoodie
                SymbolName = "Hoodie"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


            Case "Wrap Shirt"
                SymbolName = "WrapTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Panel Shirt"
                'Panel Line
                SymbolName = "PanelStyleLine"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Only lengths 3 and 2 add a panel body symbol. Any other length leaves just the
                ' panel style line.
                Select Case iLength
                    Case 3
                        SymbolName = "PanelLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "PanelKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

        End Select

        ' Side shape and hem run only for these styles. Vests, Caftan and Wrap Shirt skip both
        ' calls.
        Select Case udtStyleText.UStyle
            Case "Classic", "Tee Shirt", "Sweatshirt", "Side Placket", "Banded Tank",
                              "Bike Shirt", "Dress Shirt", "Casual Shirt", "Oversized Shirt", "Tank",
                              "Dolman", "Raglan", "Hoodie", "Kimono", "Panel Shirt"

                'DRAW SIDE WAIST
                'changed to GetSideShapeDrawing throughout the program when SideShapeBM was added to the routine
                GetSideShapeDrawing()

                'DRAW HEM
                'changed to GetHemShapeDrawing throughout the program when SideShapeBM was added to the routine
                GetHemShapeDrawing()

        End Select


        Select Case udtStyleText.UStyle
            ' Darts are limited to this smaller list. For example, Banded Tank and Hoodie get side
            ' and hem but no darts.
            Case "Classic", "Dress Shirt", "Tee Shirt", "Sweatshirt",
                              "Dolman", "Raglan", "Kimono", "Side Placket"
                'changed to GetFrontDartsDrawing throughout the program when FrontDartsBM WAS ADDED to the routine
                GetFrontDartsDrawing()

        End Select

        ' Yoke drawing depends only on the FYoke flag, not on the style name.
        If udtStyle.FYoke Then
            'changed throughout the program to GetFrontYokeDrawing() when FrontYokeBM was added to the routine
            GetFrontYokeDrawing()
        End If

        Select Case udtStyleText.UStyle
            ' The empty case means these four styles never call GetNecklineDrawing.
            Case "Bolero Vest", "Hoodie", "Wrap Shirt", "Banded Tank"
            Case "Formal Vest"
                'Vest Necklines are drawn with the shape
                'Unless there is a shawl
                If udtStyle.FNeckline = 11 Then

                Else
                    GetNecklineDrawing()
                End If

            Case Else 'All other styles use GetNecklineDrawing
                GetNecklineDrawing()

        End Select

        ' Zero means no treatment. The same greater-than-zero gating is used for sleeves and
        ' pockets below.
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatment()

        If udtStyle.SleeveStyle > 0 Then GetSleeveDrawing()

        ' If any one of the nine pocket fields is positive, GetUpperPocketDrawing is called once.
        ' Example: only Pocket6 = 2 still triggers the call.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or
            udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or
            udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
            'changed to GetUpperPocketDrawing throughout the program when UpperPocketBM WAS ADDED to the routine
            GetUpperPocketDrawing()
        End If

        ' Deselect, show and zoom happen after every front part is placed, so the whole finished
        ' front is fitted to the view.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view is built only after the front is complete and visible.
        GetShirtBackDrawing()

    End Sub

End Module
