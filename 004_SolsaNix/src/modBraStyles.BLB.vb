' The shoulder straps 004's bra, bikini, teddy and body shaper styles draw (strap style "Straight"
' = Straps, "Shaped" = ShapedStraps on frmFoundation): after 006's modBraStyles.Straps, with the
' strap length the 004 callers pass.
Partial Module modBraStyles

    Friend Sub Straps(ByVal yOffset As Double, ByVal dStrapLength As Double)
        Dim P0, P1 As Point2d
        Dim dWidth As Double = udtSetting.StrapWidth

        gActiveCAD.SetLayer(-1, lyStraps)
        gActiveCAD.SetColor(-1, colStraps)
        ' A dStrapLength long strap, StrapWidth wide, from X -dStrapLength to 0, moved up by yOffset.
        P0.X = 0 : P0.Y = 0 : P1.X = 0 : P1.Y = dWidth
        AddLineBP(P0, P1)
        P0.X = -dStrapLength : P1.X = -dStrapLength
        AddLineBP(P0, P1)
        P0.X = 0 : P0.Y = 0 : P1.X = -dStrapLength : P1.Y = 0
        AddLineBP(P0, P1)
        P0.Y = dWidth : P1.Y = dWidth
        AddLineBP(P0, P1)

        If udtSetting.SeamAll > 0 Then AddSeams(39, colStraps, False)
        P0.X = 0 : P0.Y = yOffset
        SeparatePieces(39, P0)
    End Sub

    Friend Sub ShapedStraps(ByVal yOffset As Double)
        Dim P0, P1, P2 As Point2d
        Dim dWidth As Double = udtSetting.StrapWidth
        Const StrapLength As Double = 25

        gActiveCAD.SetLayer(-1, lyStraps)
        gActiveCAD.SetColor(-1, colStraps)
        ' Straight at the back end (StrapWidth), widening to twice StrapWidth at the front end, the
        ' lower edge curved through the middle of the strap.
        P0.X = 0 : P0.Y = dWidth : P1.X = -StrapLength : P1.Y = dWidth
        AddLineBP(P0, P1)
        P0.X = -StrapLength : P0.Y = 0
        AddLineBP(P1, P0)
        P1.X = -StrapLength / 2 : P1.Y = -dWidth / 4
        P2.X = 0 : P2.Y = -dWidth
        AddArcBP(P0, P1, P2)
        P0.X = 0 : P0.Y = dWidth
        AddLineBP(P2, P0)

        If udtSetting.SeamAll > 0 Then AddSeams(39, colStraps, False)
        P0.X = 0 : P0.Y = yOffset
        SeparatePieces(39, P0)
    End Sub
End Module
