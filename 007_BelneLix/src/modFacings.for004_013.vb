' modFacings routines of modFacings.vb that 004, 013 also compile each (linked).
Option Explicit On
Imports System.Drawing

Partial Module modFacings

    ''' <summary>
    ''' Draws a dWidth by dLength rectangle from the origin on the given layer, using the shared
    ''' dpP0 and dpP1 points as scratch, and rotates its label 90 degrees.
    ''' </summary>
    Friend Sub RectangleTemplate(dLength As Double, dWidth As Double, sText As String, iLayerNum As Integer, LayerColor As Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = dLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = dLength : dpP1.X = dWidth : dpP1.Y = dLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWidth : dpP0.Y = dLength : dpP1.X = dWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = dWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The label sits at the centre; for example, a width of 4 and a length of 10 place it at
        ' (2,5).
        dpP0.X = dWidth / 2 : dpP0.Y = dLength / 2
        AddText(dpP0, sText, 90.0, 0.25)
        Select Case udtStyleText.LStyle
            Case Is = "Trimmed"
            Case Else
                If udtSetting.SeamAll > 0 Then AddSeams(iLayerNum, LayerColor, False)
        End Select
        Select Case udtStyle.BNeckline
            Case Is = 28
                ' Moves the piece left by the body width plus two thirds of it; for example, a
                ' width of 6 gives an X of -(6 + 4) = -10.
                dpP0.X = -(gdBodyWidth + gdBodyWidth / 1.5)
                dpP0.Y = 0
                SeparatePieces(iLayerNum, dpP0)
        End Select
    End Sub

End Module
