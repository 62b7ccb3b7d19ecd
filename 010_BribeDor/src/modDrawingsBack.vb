' Builds the back view of a garment on the gsDrawBackCAD canvas by placing named drawing symbols
' chosen from the current style settings. GetShirtBackDrawing hides and clears the canvas, then
' places one armhole/body symbol picked from SleeveStyle and ArmholeType. Next it adds
' style-specific overlays picked from UStyle and the length code. It then calls the side, hem,
' dart, yoke, neckline, pleat, hemline-treatment and sleeve routines when the style asks for them.
' Finally it deselects everything, shows the canvas and zooms to fit. Every placement passes the
' same dpP0 point.
Imports DevExpress.Utils.Drawing.Helpers
Imports DevExpress.Utils.Gesture
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Math
Imports System.Windows.Forms.Screen
Imports System.Data.SqlClient
Partial Module modDrawingsBack
        ''' <summary>
        ''' Receives the Boolean returned by DeSelectAll at the end of GetShirtBackDrawing.
        ''' </summary>
        Private bReturnVal As Boolean = False
        ''' <summary>
        ''' Scratch name reused for every PlaceBackDrawingSymbolBP call; it only holds the most
        ''' recent symbol.
        ''' </summary>
        Private SymbolName As String
        Private sLength As String
        Private sPantLeg As String
        Private sSleeveLength As String
        Private dpP0 As New Point2d
        ''' <summary>
        ''' Length code read by the length-dependent blocks: 3 selects the long variant, 2 the knee
        ''' variant, and anything else, including the default 0, the short variant where one exists.
        ''' </summary>
        Private iLength As Integer = 0

        Friend Sub GetShirtBackDrawing()
        ' Must run before any Select on iLength below, since those blocks read iLength.
        GetDrawingLength(iLength, sLength, sPantLeg)
        ' The canvas stays hidden while it is rebuilt and is shown again at the end; clearing
        ' first stops symbols from an earlier call from stacking with the new ones.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()
        ' Sleeve styles 6 and 7 force the Classic armhole whatever UStyle or ArmholeType is, and
        ' skip the armhole selection. Both sides of Or are evaluated, which is harmless for these
        ' plain comparisons.
        If udtStyle.SleeveStyle = 7 Or udtStyle.SleeveStyle = 6 Then '3/8 or . Short
            SymbolName = "Classic"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            GoTo XXX
        Else
            Select Case udtStyleText.UStyle
                Case "Formal Vest"
                    ' Formal Vest gets no armhole symbol here; its back outline comes only from
                    ' FormalVestBack below.
                    GoTo XXX
                Case Else
                ' An ArmholeType outside 1 to 5 places no armhole symbol at all.
                Select Case udtStyle.ArmholeType
                    Case 1 'Classic Fitted
                        SymbolName = "Classic"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2 'Set In Comfort
                        SymbolName = "Casual"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3 'Straight Arm
                        SymbolName = "StraightArm"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 4 'Sleeveless
                        SymbolName = "Sleeveless"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Type 5 places the same StraightArm symbol as type 3.
                    Case 5 'Straight Arm
                        SymbolName = "StraightArm"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End Select
        End If

' Style overlays are added on top of whatever armhole symbol was placed above.
XXX:
        Select Case udtStyleText.UStyle
            Case "Sweatshirt"
                ' For example, iLength 3 places StraightRibbingLong, while 0 or 1 falls to
                ' StraightRibbingShort.
                Select Case iLength
                    Case 3
                        SymbolName = "StraightRibbingLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "StraightRibbingKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "StraightRibbingShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Side Placket"
                ' The short placket is always placed first. Longer lengths add on top of it, so
                ' iLength 3 yields Short, Long and Knee (three symbols), 2 yields Short and Knee,
                ' and anything else yields Short alone.
                SymbolName = "SsPlacketShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case 3
                        SymbolName = "SsPlacketLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SsPlacketKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SsPlacketKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Dress Shirt"
                SymbolName = "DressShirtBackYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Banded Tank"
                ' A HemlineSweep other than 1 or 2 places no banded tank body. Under a straight
                ' sweep, WaistFit 3 gives unfitted, 2 gives semi-fitted, and any other value gives
                ' fitted.
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        Select Case udtStyle.WaistFit
                            Case 3
                                SymbolName = "BandedTankUnfitted"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "BandedTankSemiFitted"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "BandedTankFitted"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2 'Flared
                        SymbolName = "BandedTankFlared"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Caftan"
                Select Case iLength
                    Case 3
                        SymbolName = "CaftanLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CaftanKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "CaftanShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Formal Vest"
                SymbolName = "FormalVestBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Classic Vest"
                SymbolName = "ClassicVestBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Bolero Vest"
                SymbolName = "BoleroBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Dolman"
                ' With only Case Else, this block runs for every length: Dolman draws the Kimono
                ' outline, then lays the Dolman symbol over it.
                Select Case iLength
                    Case Else
                        SymbolName = "Kimono"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        'Dolman, Kimono (Cap Sleeve)
                        SymbolName = "Dolman"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Kimono"
                Select Case iLength
                    Case Else
                        SymbolName = "Kimono"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Hoodie"
                SymbolName = "HoodieBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Wrap Shirt"
                SymbolName = "WrapTopBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Bike Shirt"
                SymbolName = "BikeShirtBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Panel Shirt"
                SymbolName = "PanelStyleLine"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The style line is always placed; only lengths 3 and 2 add a panel extension, and
                ' shorter lengths keep the style line alone.
                Select Case iLength
                    Case 3
                        SymbolName = "PanelLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PanelKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' Only the listed styles get both side and hem shapes. Bike Shirt gets only the side
        ' shape, Side Placket gets only the hem shape, and all other styles get neither.
        Select Case udtStyleText.UStyle
            Case "Classic", "Tee Shirt", "Sweatshirt", "Banded Tank", "Dress Shirt" _
                    , "Casual Shirt", "Oversized Shirt", "Tank", "Dolman", "Kimono" _
                    , "Raglan", "Hoodie", "Panel Shirt"
                GetSideShapeBackDrawing()
                GetHemShapeBackDrawing()
            Case "Bike Shirt"
                GetSideShapeBackDrawing()
            Case "Side Placket"
                GetHemShapeBackDrawing()
        End Select

        Select Case udtStyleText.UStyle
            Case "Classic", "Tee Shirt", "Sweatshirt", "Dress Shirt", "Dolman" _
                    , "Kimono", "Raglan", "Side Placket"
                'Side Darts
                GetBackDartsDrawing()
        End Select

        If udtStyle.BYoke = True Then
            GetBackYokeDrawing()
        End If
        Select Case udtStyleText.UStyle
            Case "Bolero Vest", "Hoodie", "Wrap Shirt", "Formal Vest", "Banded Tank" 'Can have neckline
                GetNecklineBackDrawing()
        End Select

        ' Any one of the three pleat flags is enough to draw the back pleats.
        If udtStyle.CbBoxPleat = True Or udtStyle.BKickPleat = True Or udtStyle.SsBoxPleat = True Then
            GetBackBoxPleatDrawing()
        End If

        If udtStyle.HemlineTreatment > 0 Then
            GetHemlineTreatment()
        End If

        ' A SleeveStyle of 0 draws no sleeve. Styles 6 and 7, which forced the Classic armhole
        ' above, still reach this call.
        If udtStyle.SleeveStyle > 0 Then
            GetSleeveBackDrawing()
        End If

        ' Deselect runs before the canvas is shown, and zoom runs last so the view fits every
        ' symbol placed above.
        bReturnVal = gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub
End Module
