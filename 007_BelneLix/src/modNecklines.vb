' Draws the front and back necklines and the centre front and centre back lines of a garment
' pattern, with one entry routine per garment or style family. Every routine runs CalcNeckline and
' then CalcNeckShoulderPoints, and does so before any drawing, so the shared neck and shoulder
' points are set first. All routines but the asymmetric bodice also pass the module-level
' FExtension and BExtension through GetExtensions, to be handed on to the centre-line calls. The
' draw calls then read udtStyle, udtStyleText, udtSetting and giGarmentType to choose which pieces
' to draw and whether a finished length is shortened by the centre-front or centre-back extension.
Option Strict Off
Option Explicit On
Module modNecklines
    ''' <summary>
    ''' FExtension and BExtension are shared by every routine here. Each routine that draws a centre
    ''' line passes them through GetExtensions at its start and then on to that centre-line call.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Only DrawNecklineBack reads this field. DrawNecklineFront, RaglanNecklines,
    ''' AsianSheathNecklines, StrappedFrontNecklines and AsymmetricBodiceNecklines each take a
    ''' BustAdj parameter that hides it, and the oversize shirt and strapped back pass zero instead.
    ''' </summary>
    Private BustAdj As Double

    '==============================================================================================
    '  This Procedure Draws The Front Neckline
    '==============================================================================================
    Friend Sub DrawNecklineFront(ByVal SideDartAngle As Double, ByVal FrontFinLength As Double, ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)



        BustCupAdjustment(BustAdj)

        Call GetExtensions(FExtension, BExtension)
        Call CalcNeckline()
        Call CalcNeckShoulderPoints(BustAdj)

        ' Front neckline 29 draws nothing. Pleated Crossover always uses its own style routine.
        ' Otherwise ULength 3 or 4 keeps the full finished length, and any other length is
        ' shortened by the centre-front extension; for example, FrontFinLength 17 with CfExtension
        ' 0.5 gives 16.5.
        Select Case udtStyle.FNeckline
            Case 29 ' None
            Case Else
                If udtStyle.ULength = 3 Or udtStyle.ULength = 4 Then
                    Select Case udtStyleText.UStyle
                        Case Is = "Pleated Crossover"
                            Call DrawFrontNecklineByStyle()
                        Case Else
                            Call DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength, iLayerNum, LayerColor)
                    End Select
                Else
                    Select Case udtStyleText.UStyle
                        Case Is = "Pleated Crossover"
                            Call DrawFrontNecklineByStyle()
                        Case Else
                            Call DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength - udtSetting.CfExtension, iLayerNum, LayerColor)
                    End Select

                End If

        End Select

        ' Centre front is skipped for front necklines 20 and 33. Here the length choice follows
        ' garment type rather than ULength: separates and outerwear keep the full finished length,
        ' and every other type subtracts CfExtension.
        Select Case udtStyle.FNeckline
            Case 20, 33
            Case Else

                If giGarmentType = GarmentType.SEPARATES Or giGarmentType = GarmentType.OUTERWEAR Then
                    Call DrawCenterFront(SideDartAngle, FrontFinLength, FExtension, iLayerNum, LayerColor)
                Else
                    Call DrawCenterFront(SideDartAngle, FrontFinLength - udtSetting.CfExtension, FExtension, iLayerNum, LayerColor)
                End If
        End Select

    End Sub

    '==============================================================================================
    '  This Procedure Draws The Back Neckline
    '==============================================================================================
    Friend Sub DrawNecklineBack(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Call BustCupAdjustment(BustAdj)

        Call GetExtensions(FExtension, BExtension)
        Call CalcNeckline()

        Call CalcNeckShoulderPoints(BustAdj)
        ' In the fashion interface, the form's neck shape control is enabled before the back is
        ' drawn.
        If udtGlobal.InterfaceStyle = InterfaceStyles.FASHION Then

            Call AllFormSettings.EnableNeckShape()
        End If

        ' Yoked Swing gets no back neckline here, as it gets no centre back below.
        Select Case udtStyleText.UStyle
            Case Is = "Yoked Swing"
            Case Else
                ' Separates keep the full back finished length; every other garment type subtracts
                ' the centre-back extension.
                If giGarmentType = GarmentType.SEPARATES Then
                    Call DrawBackNeckline(BackFinLength, iLayerNum, LayerColor)

                Else
                    Call DrawBackNeckline(BackFinLength - udtSetting.CbExtension, iLayerNum, LayerColor)

                End If

        End Select

        ' Centre back is left out for the listed styles and for back neckline 46. The scoop back
        ' (30) gets it only when ULength is 0 or 4, and it uses the same separates rule as the
        ' neckline above.
        Select Case udtStyleText.UStyle
            Case Is = "Yoked Swing", "18th Early Gown", "17th Mantua", "18th Late Gown", "19th Early Gown", "Rectangles 1"
            Case Else

                Select Case udtStyle.BNeckline
                    Case 46 ' Modified Boatneck
                    Case 30 ' ScoopBack
                        Select Case udtStyle.ULength
                            Case 0, 4
                                If giGarmentType = GarmentType.SEPARATES Then
                                    Call DrawCenterBack(BackFinLength, BExtension, iLayerNum, LayerColor)

                                Else
                                    Call DrawCenterBack(BackFinLength - udtSetting.CbExtension, BExtension, iLayerNum, LayerColor)

                                End If

                        End Select
                    Case Else
                        If giGarmentType = GarmentType.SEPARATES Then
                            Call DrawCenterBack(BackFinLength, BExtension, iLayerNum, LayerColor)

                        Else
                            Call DrawCenterBack(BackFinLength - udtSetting.CbExtension, BExtension, iLayerNum, LayerColor)

                        End If


                End Select
        End Select


    End Sub

    '==============================================================================================
    '   This Procedure Draws The Front And Back Necklines For A Raglan Sleeved Garment
    '==============================================================================================
    Friend Sub RaglanNecklines(ByVal BustAdj As Double, ByVal FinLength As Double, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' The centre lines here always subtract the extensions. They are drawn on fixed layers 100
        ' (front) and 104 (back) with the front and back colours, so iLayerNum and LayerColor
        ' reach only the raglan front neckline.
        Call CalcNeckline()
        Call CalcNeckShoulderPoints(BustAdj)

        Call GetExtensions(FExtension, BExtension)

        gdpFNeckPt.X = gdpFNeckPt.X
        gdpFNeckPt.Y = gdpFNeckPt.Y

        If udtStyle.FNeckline <> 29 Then
            Call DrawRaglanFrontNeckline(FinLength, BustAdj, iLayerNum, LayerColor)

        End If

        ' A zero side dart angle is passed for the raglan centre front.
        Call DrawCenterFront(0#, FinLength - udtSetting.CfExtension, FExtension, 100, colUFront)
        Call DrawRaglanBackNeckline()
        Call DrawCenterBack(BackFinLength - udtSetting.CbExtension, BExtension, 104, colUBack)

    End Sub

    '==============================================================================================
    '   This Procdure Draws The Front And Back Necklines For An Oversize Shirt
    '==============================================================================================
    Friend Sub OversizedShirtNecklines(ByVal FrontFinLength As Double, ByVal BackFinLength As Double)


        Call CalcNeckline()
        ' The oversize shirt's neck and shoulder points are calculated with no bust adjustment.
        Call CalcNeckShoulderPoints(0#)
        Call GetExtensions(FExtension, BExtension)

        ' The back neck point is moved to the front neck point's height, so both necklines start
        ' level.
        gdpBNeckPt.Y = gdpFNeckPt.Y


        If udtStyle.FNeckline <> 29 Then
            ' The front gets zero bust adjustment and zero side dart angle and keeps the full
            ' FrontFinLength, while the back calls below subtract CbExtension.
            Call DrawFrontNeckline(0#, 0#, FrontFinLength, 100, colUFront)

        End If

        Call DrawCenterFront(0#, FrontFinLength, FExtension, 100, colUFront)
        Call DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 104, colUBack)
        Call DrawCenterBack(BackFinLength - udtSetting.CbExtension, BExtension, 104, colUBack)
        ' The front goes on from here (its shoulder and sleeve), so the front layer is restored as the back
        ' neckline routines restore it.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    '==============================================================================================
    '   This Procedure Draws The Front And Back Necklines For The Asian Sheath
    '==============================================================================================
    Friend Sub AsianSheathNecklines(ByVal SideDartAngle As Double, ByVal FrontFinLength As Double, ByVal BackFinLength As Double, ByVal BustAdj As Double)

        Call GetExtensions(FExtension, BExtension)

        Call CalcNeckline()
        Call CalcNeckShoulderPoints(BustAdj)

        If udtStyle.FNeckline = 4 Or udtStyle.FNeckline = 17 Then
            Dim BNeckY As Double = gdpBNeckPt.Y - 0.5
        End If

        ' The front keeps its full finished length on layer 100, and the back neckline and centre
        ' back subtract CbExtension on layer 104. No centre front is drawn for this style.
        Call DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength, 100, colUFront)
        Call DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 104, colUBack)

        Call DrawCenterBack(BackFinLength - udtSetting.CbExtension, BExtension, 104, colUBack)
        ' The front goes on from here, so the front layer is restored as the back neckline routines restore it.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    '==============================================================================================
    '  This Procedure Draws The Front Neckline For The Strapped
    '  Tube Style
    '==============================================================================================
    Friend Sub StrappedFrontNecklines(ByVal SideDartAngle As Double, ByVal FrontFinLength As Double,
                                      ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Call GetExtensions(FExtension, BExtension)

        Call CalcNeckline()
        Call CalcNeckShoulderPoints(BustAdj)

        ' The same ModifiedFinLength variable, starting as a default Point2d, goes first to the
        ' strapped neckline and then to the alternate centre front, which takes the place of
        ' DrawCenterFront for this style.
        Dim ModifiedFinLength As Point2d
        Call DrawStrappedFrontNeckline(ModifiedFinLength, BustAdj, SideDartAngle, FrontFinLength, iLayerNum, LayerColor)
        Call DrawAlternateCenterFront(ModifiedFinLength, FrontFinLength - udtSetting.CfExtension, FExtension, iLayerNum, LayerColor)

    End Sub

    '==============================================================================================
    '  This Procdure Draws The Back Neckline For The Strapped
    '  Tube Style
    '==============================================================================================
    Friend Sub StrappedBackNecklines(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Call GetExtensions(FExtension, BExtension)
        Call CalcNeckline()

        Call CalcNeckShoulderPoints(0#)

        ' The back gets a new default point where the front routine passes its ModifiedFinLength
        ' variable. Its neck and shoulder points use zero bust adjustment.
        Call DrawStrappedBackNeckline(New Point2d, BackFinLength - udtSetting.CbExtension, iLayerNum, LayerColor)
        Call DrawCenterBack(BackFinLength - udtSetting.CbExtension, BExtension, iLayerNum, LayerColor)


    End Sub

    '==============================================================================================
    '  This Procedure Draws The Neckline For The Asymmetric Bodice
    '==============================================================================================
    Friend Sub AsymmetricBodiceNecklines(ByVal SideDartAngle As Double, ByVal BustAdj As Double, ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' GetExtensions is not called here. The left front neckline goes through the common
        ' routine and the right front through its own, both with the full finished length.
        Call CalcNeckline()

        Call CalcNeckShoulderPoints(BustAdj)
        Call DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength, iLayerNum, LayerColor)

        Call DrawRightFrontNeckline(BustAdj, FrontFinLength)

        Dim pt1, pt2 As Point2d
        Call GetCfNeckPoint(pt2)

        Dim pt3 As Point2d

        ' The grainline start depends on the front dart style. A single dart (14) starts at Y 0
        ' and a double dart (15) starts six below the centre-front neck point, both at its X; any
        ' other value leaves pt3 as declared. For example, with the neck point at Y 15, a
        ' double-dart grainline runs from Y 9 up to the end point at X 0, Y 14.
        Select Case udtStyle.FDarts
            Case 14 ' Single Dart
                pt3.X = pt2.X
                pt3.Y = 0
            Case 15 ' Double Dart
                pt3.X = pt2.X
                pt3.Y = pt2.Y - 6
        End Select

        pt1.X = 0
        pt1.Y = pt2.Y - 1
        Call DrawGrainline(pt3, pt1)

        ' The centre-front label sits just left of centre front, two below the neck point and one
        ' below the grainline end.
        pt1.X = -0.125
        pt1.Y = pt2.Y - 2

        Call DrawCFText(pt1)

    End Sub

End Module
