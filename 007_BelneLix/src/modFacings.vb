' Draws a facing as a closed rectangle from the origin, sized by the global facing width and
' length, on layer 129 in the facing colour, then labels it at its centre; seams and waistband
' piece separation are added conditionally.
Option Explicit On

Imports System.Drawing

Module modFacings
    Dim dpP0 As Point2d, dpP1 As Point2d
    Dim bReturnVal As Boolean
    Friend Sub GeneralFacing(bAddSeams As Boolean, CopyPattern As Boolean)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        Dim dLength As Double = gdFacingLength
        Dim dWidth As Double = gdFacingWidth
        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = dLength
        AddLineBP(dpP0, dpP1)
        If CopyPattern = False Then
            ' Only the left edge, just added, has its handle fetched here and passed to
            ' SetDoNotCopyXData.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                SetDoNotCopyXData(glEHandle0)
            End If
        End If

        dpP0.X = 0 : dpP0.Y = dLength : dpP1.X = dWidth : dpP1.Y = dLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWidth : dpP0.Y = dLength : dpP1.X = dWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = dWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The label sits at the centre; width 4 and length 10 give (2, 5).
        dpP0.X = dWidth / 2 : dpP0.Y = dLength / 2
        DrawText(dpP0, 129)
        ' Seams need both a positive SeamAll setting and the caller's flag.
        If udtSetting.SeamAll > 0 And bAddSeams Then AddSeams(129, colFacingFront, False)
        If udtStyleText.UStyle = "Waistband" Then
            dpP0.X = 3 : dpP0.Y = 5
            SeparatePieces(129, dpP0)
        End If
    End Sub
End Module
