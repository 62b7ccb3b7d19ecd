' modNecklineShapesFront routines of modNecklineShapesFront.vb that 007 also compile (linked).
Option Strict Off
Option Explicit On
Imports CADEngineCameo.NET
Imports PLUSManaged

Partial Module modNecklineShapesFront

    '**********************************************************************************
    'This procedure draws the front neckline
    '**********************************************************************************
    Friend Sub DrawTriangleNeckButtonExtension(ByVal CfNeckPt As Point2d, ByVal BustAdj As Double, _
       ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        ' Holds the distance of the extension edge from X = 0. Every line drawn below ends on or
        ' runs along this edge.
        Dim BtnhlExt As Double
        Dim FrontCfExt As Double

        '********************************************************************
        ' THIS PROCEDURE DRAWS THE BUTTONHOLE EXTENSIONS
        '********************************************************************
        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        ' The two tests cover every button width: a width below 0.75 gives 0.25, and 0.75 or more
        ' gives 0.5.
        If (udtSetting.ButtonWidth < 0.75) Then
            FrontCfExt = 0.25
        End If
        If (udtSetting.ButtonWidth >= 0.75) Then
            FrontCfExt = 0.5
        End If
        ' Only closure 1 has its width before the neck line at the next Select. For closures 0, 3
        ' and 5 the width is still 0 at that line and is set just after it. For example, button
        ' width 1 gives 1/2 + 0.5 = 1.
        If (udtStyle.UClosure = 1) Then
            BtnhlExt = udtSetting.ButtonWidth / 2 + FrontCfExt
        End If
        ' CenterTop is a module point. Neckline 43 sets its Y to the neck point Y minus 3. Other
        ' necklines derive it from Cf: for example, Cf 16, BustAdj 0.25 and button width 1 give 16
        ' - 0.5 + 0.5 - 2 = 14.
        Select Case udtStyle.FNeckline
            Case 43
                CenterTop.X = CfNeckPt.X
                CenterTop.Y = CfNeckPt.Y - 3
            Case Else
DefineFrontClosure:
                CenterTop.X = CfNeckPt.X
                CenterTop.Y = udtMeas.Cf - 0.5 + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        End Select

        ' Only closures 0, 1, 3 and 5 draw anything; any other code leaves just the layer and
        ' colour set. The last three lines share the edge X = BtnhlExt at the Cf level and at
        ' CenterTop.
        Select Case udtStyle.UClosure
            Case 0, 1, 3, 5
                dpP1.X = BtnhlExt
                dpP1.Y = CfNeckPt.Y
                Call AddLineBP(CfNeckPt, dpP1)

                Select Case udtStyle.UClosure
                    Case 0, 3, 5
                        BtnhlExt = udtSetting.ButtonWidth / 2 + FrontCfExt
                End Select

                dpP0.X = BtnhlExt
                dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                dpP1.X = BtnhlExt
                dpP1.Y = CenterTop.Y
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                dpP1.X = BtnhlExt
                dpP1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                Call AddLineBP(dpP0, dpP1)

                dpP1.X = BtnhlExt
                dpP1.Y = CenterTop.Y
                Call AddLineBP(CenterTop, dpP1)
        End Select
    End Sub

End Module
