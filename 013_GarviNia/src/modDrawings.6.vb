' Draws the front view of a sheath-style garment on gsDrawFrontCAD, then hands off to
' GetSheathBackDrawing for the back. Named symbols are placed at the shared origin dpP0, so
' separate pieces overlay into one figure. The code first fills the length values and clears the
' canvas. It then places symbols chosen by udtStyleText.UStyle and fields of udtStyle and
' udtSetting, and calls shared helpers for darts, side shaping, hem, neckline, sleeves, pleats,
' yoke, hem treatment and pockets. SymbolName is one module-level variable reused for every
' placement, so each name is set just before its PlaceDrawingSymbolBP call.
Option Strict Off
Option Explicit On
Imports System
Imports System.Math
Imports System.Data.SqlServerCe
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ViewInfo
Imports System.Windows.Forms

Partial Module modDrawings
    ''' <summary>
    ''' Runs a fixed order: measurements and canvas first, then body symbols, then the shared detail
    ''' helpers, and the back view last.
    ''' </summary>
    Friend Sub GetSheathDrawing()
        ' Must run first, because later symbol names append sLength and the Kimono Robe case
        ' branches on iLength.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        gsDrawFrontCAD.Visible = True
        ' Clearing removes symbols left from any earlier figure, since every later step only adds
        ' to the canvas.
        gsDrawFrontCAD.ClearDrawing()

        'SYMBOLS FOR: (B S N S W FD L Ft Fbl Fbf Fv Fhb)
        'Style = (Avg 5FF)
        GetArmholeStyleDrawing()

        ' Styles not listed here, such as Classic, place no body symbol in this block and rely on
        ' the shared helpers below for their whole outline.
        Select Case udtStyleText.UStyle
            Case "Tent"
                SymbolName = "UnfittedFlaredUpperSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "UnfittedFlaredLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The name is built by concatenation, so a matching library symbol is needed for
                ' each possible sLength suffix. For example, "FlaredHem" & sLength yields a
                ' different hem symbol per length.
                SymbolName = "UnfittedFlared" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHem" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Jumper"
                Select Case udtStyle.CollarStyle
                    ' Collar styles 19 and 20 switch the jumper body to its sailor variant, and
                    ' any other collar value uses the plain one.
                    Case 19, 20
                        SymbolName = "JumperSailor"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Jumper"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Halter"
                ' Halter reuses the Jumper body symbol, and its other differences come from the
                ' helpers below.
                SymbolName = "Jumper"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Dolman"
                ' Dolman layers the Kimono symbol first and the Dolman symbol on top at the same
                ' origin.
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Kimono"
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Inset Yoke"
                'Front
                SymbolName = "InsetYoke"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Gathers are drawn only for a positive YokeGathers value, so zero or a negative
                ' value leaves the plain yoke.
                If udtSetting.YokeGathers > 0 Then
                    SymbolName = "InsetYokeGathers"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Belted"
                SymbolName = "BeltedSheath" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The hem name joins three parts: the HemlineSweep text, "Hem" and the length
                ' suffix.
                SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Pleated"
                SymbolName = "PleatedSheath"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Caftan"
                SymbolName = "Caftan" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Strapped"
                SymbolName = "ClassicLowerArm"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WideStraps"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Bias Cut Slip"
                SymbolName = "BiasCutUnfitted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Straps"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "One Shoulder"
                SymbolName = "OneShoulder"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Sleeve style 27 suppresses the classic arm symbols. The R-suffixed names are
                ' used only in this case.
                If udtStyle.SleeveStyle <> 27 Then
                    SymbolName = "ClassicUpperArmR"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicLowerArmR"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Wrap Dress"
                ' The collar picks the wrap neckline. Collars 1 and 21 share one symbol, and
                ' unlisted values fall back to WrapDressNeck.
                Select Case udtStyle.CollarStyle
                    Case 1, 21
                        SymbolName = "WrapConvertible"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "WrapShirt"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "WrapMandarin"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 6
                        SymbolName = "WrapNehru"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "WrapDressNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
                SymbolName = "FittedUpperSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WrapDress" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The straight short symbol is placed for every wrap dress whatever the length.
                ' The rounded hem is added on top only when HemShape is 6.
                SymbolName = "WrapDressStraightShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.HemShape = 6 Then
                    'ROUNDED HEMLINE
                    SymbolName = "WrapDressRounded" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Asian"
                SymbolName = "ClassicShoulder"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.SleeveStyle <> 27 Then
                    SymbolName = "ClassicUpperArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicLowerArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
                ' For Asian, BackJewel is added only for collar 0. AsianJewelNeck is placed for
                ' every collar.
                Select Case udtStyle.CollarStyle
                    Case 0
                        SymbolName = "BackJewel"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                End Select
                SymbolName = "AsianJewelNeck"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Slant Seam"
                SymbolName = "SlantSeam" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHem" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Criss Cross"
                ' WaistFit 2 selects the unfitted criss-cross, and HemlineSweep 2 then chooses
                ' flared over straight.
                If udtStyle.WaistFit = 2 Then
                    If udtStyle.HemlineSweep = 2 Then
                        SymbolName = "CrissCrossUnfittedFlared"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "CrissCrossUnfittedStraight"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Else
                    Select Case udtStyle.FDarts
                        Case 0
                            ' When FDarts is 0, the WaistFit text is built into the name. For
                            ' example, a WaistFit text of X gives "CrissCrossXStraight".
                            SymbolName = "CrissCross" & udtStyleText.WaistFit & "Straight"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "CrissCrossSideDart"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' Dart symbols are added only when the collar is neither 12 nor 22.
                            If udtStyle.CollarStyle <> 12 And udtStyle.CollarStyle <> 22 Then
                                SymbolName = "CrissCrossDarts"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                End If

            Case "Kimono Robe"
                ' Only iLength 3 uses a length-suffixed robe symbol, and every other length draws
                ' the knee version.
                Select Case iLength
                    Case 3
                        SymbolName = "KimonoRobe" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "KimonoRobeKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

        End Select

        'Front Darts
        Select Case udtStyleText.UStyle
            ' Front darts are drawn only for these styles, so styles such as Tent, Belted and
            ' Caftan get none.
            Case "Classic", "Sleeveless", "Wrap Dress", "Tee Shirt", "Yoked", "Jumper", "Sundress", "Halter", "Tie Top", "Dolman", "Raglan", "Kimono", "Strapped", "Strapless", "One Shoulder", "Asian", "Off Shoulder", "Inset Yoke", "Side Placket"
                GetFrontDartsDrawing()
        End Select

        'SIDE SHAPING (U,S,FT,FL,FMC,FMW,S
        'Style = (Ac G F 5F 3FF)
        If udtStyle.FDarts <> 11 Then
            ' This block is reached only when FDarts is not 11. That value skips both side shaping
            ' and hem shaping for every style.
            Select Case udtStyleText.UStyle
                Case "Classic", "Sleeveless", "Wrap Dress", "Tee Shirt", "Yoked", "Casual", "Tank", "Jumper", "Oversized", "Sundress", "Halter", "Dolman", "Kimono", "Raglan", "Peasant", "Tie Top", "Strapless", "One Shoulder", "Criss Cross", "Bias Cut Slip", "Off Shoulder", "Strapped", "Asian", "Pleated", "Inset Yoke", "Side Placket"
                    GetSideShapeDrawing()

                    'SYMBOLS FOR: (HC CAftan HSp HSpA KRS CRW BSH BSL
                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress"
                            ' The rounded wrap hem was already placed as a symbol above, so the
                            ' generic hem shape is drawn only for other hem shapes.
                            If udtStyle.HemShape <> 6 Then ' no rounded hemshape
                                GetHemShapeDrawing()
                            End If
                        Case Else
                            ' Other styles skip the hem shape when HemlineTreatment is 6 or
                            ' UClosure is 11.
                            If udtStyle.HemlineTreatment <> 6 And udtStyle.UClosure <> 11 Then
                                GetHemShapeDrawing()
                            End If
                    End Select
            End Select
        End If


        Select Case udtStyleText.UStyle
            ' Ballerina receives the criss-cross neckline drawing even though no body symbol was
            ' placed for it above.
            Case "Criss Cross", "Ballerina"
                GetCrissCrossDrawing()
            Case "Strapless"
                GetStraplessNecklineDrawing()
            Case Else
                Select Case udtStyleText.UStyle
                    ' Styles in this list already carry their neckline in their body symbols, so
                    ' GetNecklineDrawing is not called for them.
                    Case "Kimono Robe", "Wrap Dress", "Belted", "Strapless", "Bias Cut Slip", "One Shoulder", "Pleated", "Peasant"
                        'do not draw rounded necklines
                        'INTENTIONALLY LEFT BLANK
                    Case Else
                        GetNecklineDrawing()
                End Select
        End Select

        'Sleeve (Sfa Sfb Sbb Sll Slak Sacw Sccc Scc Scd)
        If udtStyle.SleeveStyle > 0 Then
            ' This block runs only when SleeveStyle is above 0. Kimono Robe is still excluded
            ' because its body symbol has no sleeves.
            Select Case udtStyleText.UStyle
                Case "Kimono Robe"
                    'no sleeves
                Case Else
                    GetSleeveDrawing()
            End Select
        End If

        'PLEAT(Fpl(C & S / K / B), FBPl(C & S / B), Fpt(C & S / B), FSS(L / H), FMC(P / H / S), FV(W / B / T), FDP, HSD, HTpl)
        If udtStyle.CFBoxPleat = True Or udtStyle.FKickPleat = True Or udtStyle.SsBoxPleat = True Then GetFrontBoxPleatDrawing()

        'YOKE (Fy / B)
        If udtStyle.FYoke = True Then GetYokeFrontDrawing()

        'Hemline Treatment
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatment()

        'UPPER POCKET(Hp / H over flap, H under flap, F over flap, F under flap, C)
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then GetUpperPocketDrawing()
        'REMOVE dimensions for next figure
        gsDrawFrontCAD.DeSelectAll()

        'ZOOM ALL FROM DRAWBACKS
        gsDrawFrontCAD.Visible = True
        ' Before this line, the pleat, yoke, hem-treatment and pocket helpers ran only when their
        ' flags or positive values were set. The selection was then cleared so it does not carry
        ' into the back figure. Zooming here fits the view to the front figure alone, because the
        ' back drawing is produced afterwards.
        gsDrawFrontCAD.ZoomAllTool()

        'BACK DRAWING
        GetSheathBackDrawing()


    End Sub

End Module
