''' <summary>
''' Draws the half pattern of a stomacher in one of seven outlines. Each sub sets center front on
''' the Y axis, from the waist at the origin up to the neck at udtAccess.Length, with the neck edge
''' running left to -udtAccess.Width/2. All subs draw on layer 101 in colUCFront and share the
''' module-level points, which each call overwrites, so every sub assigns a point before reading it.
''' Most subs mark center front with DrawCF and place-on-fold text and label the piece, and extend
''' center front by udtSetting.SeamAll before AddSeams; ButterflyStomacher uses a plain line and
''' skips the fold text and extension.
''' </summary>
Module modStomachers
    ''' <summary>
    ''' dpP0 and dpP1 are scratch points reused for text positions, arc middle points and the
    ''' seam-allowance extensions of center front.
    ''' </summary>
    Dim dpP0, dpP1 As Point2d
    Dim CfNeckPt, CfWaistPt, NeckPt As Point2d
    Dim P0, P1, P2, P3, P4, P0a, P1a, P3a, P4a As Point2d
    ''' <summary>
    ''' Holds a measured distance that ShapedStomacher and TabbedStomacher use to place later
    ''' points.
    ''' </summary>
    Dim LegLength As Double

    Friend Sub TriangleStomacher()
        gActiveCAD.SetLayer(-1, 101)

        gActiveCAD.SetColor(-1, colUCFront)

        CfNeckPt.X = 0#
        CfNeckPt.Y = udtAccess.Length

        CfWaistPt.X = 0#
        CfWaistPt.Y = 0#

        NeckPt.X = -(udtAccess.Width / 2)
        NeckPt.Y = CfNeckPt.Y

        DrawCF(CfNeckPt, CfWaistPt)

        'draw the neck and fold line dashed
        AddLineBP(CfNeckPt, NeckPt)

        'Place on fold text
        dpP0.X = 0
        ' The fold text sits halfway up center front, e.g. Length 14 gives (0, 7).
        dpP0.Y = CfNeckPt.Y / 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'Locate the beginning point of the tab
        P0.X = -(udtAccess.Width / 3)
        ' With Width 12 this is (-4, 3), so the neck edge slants from (-6, 14) down to a point
        ' above the waist.
        P0.Y = CfWaistPt.Y + udtAccess.Width / 4
        AddLineBP(NeckPt, P0)

        'Draw the curve at the waist
        dpP1.X = -0.25
        ' The middle point of the waist arc sits 0.25 left of the center-front waist, on the waist
        ' line.
        dpP1.Y = 0#
        AddArcBP(CfWaistPt, dpP1, P0)

        'text the pattern piece
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = CfNeckPt.Y - 1
        ' DrawText is not passed the name, so gsPieceName must be set before the call.
        gsPieceName = "Stomacher"
        DrawText(dpP0, 101)

        ' Extends the center-front mark past both ends by the allowance, e.g. SeamAll 0.5 and
        ' Length 14 give marks up to 14.5 and down to -0.5.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)

            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
            DrawCF(CfWaistPt, dpP1)
        End If

        ' Runs after the center-front extension, under the same positive-allowance test.
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
    End Sub


    Friend Sub SquareStomacher()
        gActiveCAD.SetLayer(-1, 101)

        gActiveCAD.SetColor(-1, colUCFront)

        CfNeckPt.X = 0#
        CfNeckPt.Y = udtAccess.Length

        CfWaistPt.X = 0#
        CfWaistPt.Y = 0#

        NeckPt.X = -(udtAccess.Width / 2)
        NeckPt.Y = CfNeckPt.Y

        DrawCF(CfNeckPt, CfWaistPt)

        'draw the neck and fold line dashed
        AddLineBP(CfNeckPt, NeckPt)

        'Place on fold text
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y / 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'Locate the beginning point of the tab
        P0.X = -(udtAccess.Width / 4)
        ' The side runs straight from the neck point to a waist point at -Width/4, e.g. (-6, 14)
        ' to (-3, 0) for Width 12, and the waist closes back to the origin.
        P0.Y = CfWaistPt.Y
        AddLineBP(NeckPt, P0)
        AddLineBP(P0, CfWaistPt)

        'text the pattern piece
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = CfNeckPt.Y - 1
        gsPieceName = "Stomacher"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)

            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
            DrawCF(CfWaistPt, dpP1)
        End If
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
    End Sub


    Friend Sub ShapedStomacher()
        gActiveCAD.SetLayer(-1, 101)

        gActiveCAD.SetColor(-1, colUCFront)

        CfNeckPt.X = 0#
        CfNeckPt.Y = udtAccess.Length

        CfWaistPt.X = 0#
        CfWaistPt.Y = 0#

        NeckPt.X = -(udtAccess.Width / 2)
        NeckPt.Y = CfNeckPt.Y

        DrawCF(CfNeckPt, CfWaistPt)

        'draw the neck and fold line dashed
        AddLineBP(CfNeckPt, NeckPt)

        'Place on fold text
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y / 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'Locate the beginning point of the tab
        P0.X = -(udtAccess.Width / 4)
        P0.Y = CfWaistPt.Y

        ' P1 is found from P0 toward NeckPt using Length/3, before P0 is moved.
        Locate(P0, NeckPt, udtAccess.Length / 3, P1)

        ' P0 shifts out by Width/6 after P1 is fixed, e.g. Width 12 moves X from -3 to -5. P2 is
        ' the midpoint of the moved P0 and P1, and LegLength is the P1 to P2 distance.
        P0.X = P0.X - (udtAccess.Width / 6)
        LocateMid(P0, P1, P2)
        LegLength = LINELENGTH(P1, P2)

        ' P1a is taken from the old P1 before P1 itself is moved by LegLength along the same line;
        ' swapping these two calls would base P1a on the moved point.
        Locate(P1, NeckPt, LegLength - 0.25, P1a)
        Locate(P1, NeckPt, LegLength, P1)
        AddLineBP(NeckPt, P1)
        AddArcBP(P1, P1a, P2)

        ' P0 is moved toward the waist first, so P0a, placed with the negative distance -0.25, is
        ' measured from the moved P0.
        Locate(P0, CfWaistPt, LegLength, P0)
        Locate(P0, CfWaistPt, -0.25, P0a)
        AddLineBP(P0, CfWaistPt)
        AddArcBP(P2, P0a, P0)

        'text the pattern piece
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = CfNeckPt.Y - 1
        gsPieceName = "Stomacher"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)

            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
            DrawCF(CfWaistPt, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
    End Sub

    Friend Sub ArrowStomacher()
        gActiveCAD.SetLayer(-1, 101)

        gActiveCAD.SetColor(-1, colUCFront)

        CfNeckPt.X = 0#
        CfNeckPt.Y = udtAccess.Length

        CfWaistPt.X = 0#
        CfWaistPt.Y = 0#

        NeckPt.X = -(udtAccess.Width / 2)
        NeckPt.Y = CfNeckPt.Y

        DrawCF(CfNeckPt, CfWaistPt)

        'draw the neck and fold line dashed
        AddLineBP(CfNeckPt, NeckPt)

        'Place on fold text
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y / 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'Locate the beginning point of the tab
        P0.X = -(udtAccess.Width / 4)
        P0.Y = CfWaistPt.Y

        Locate(P0, NeckPt, udtAccess.Length / 3, P1)
        AddLineBP(NeckPt, P1)

        P0.X = P0.X - (udtAccess.Width / 6)
        ' The arrow point sits 1 below P1 and Width/6 further out than the original P0; lines join
        ' it back to P1 and to the waist.
        P0.Y = P1.Y - 1
        AddLineBP(P0, P1)
        AddLineBP(P0, CfWaistPt)

        'text the pattern piece
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = CfNeckPt.Y - 1
        gsPieceName = "Stomacher"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)

            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
            DrawCF(CfWaistPt, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
    End Sub


    Friend Sub TabbedStomacher()
        gActiveCAD.SetLayer(-1, 101)

        gActiveCAD.SetColor(-1, colUCFront)

        CfNeckPt.X = 0#
        CfNeckPt.Y = udtAccess.Length

        CfWaistPt.X = 0#
        CfWaistPt.Y = 0#

        NeckPt.X = -(udtAccess.Width / 2)
        NeckPt.Y = CfNeckPt.Y

        DrawCF(CfNeckPt, CfWaistPt)

        'draw the neck and fold line dashed
        AddLineBP(CfNeckPt, NeckPt)

        'Place on fold text
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y / 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'Locate the beginning point of the tab
        Locate(CfWaistPt, NeckPt, udtAccess.Length / 3, P0)

        ' Only the Y from Locate is kept; X is overwritten to 1 inside the neck point, e.g. -5 for
        ' Width 12.
        P0.X = NeckPt.X + 1

        'Draw the connection to the side seam & Grading
        AddLineBP(NeckPt, P0)

        ' P0a is both input and output of LinePt, so the point from Locate is rewritten in place.
        ' P1 is built the same way from the P0 end, with the opposite angle sign, giving the
        ' outline P0, P1, P0a, waist.
        Locate(CfWaistPt, P0, udtAccess.Width / 6, P0a)
        LinePt(CfWaistPt, P0a, udtAccess.Width / 6, gdRAngle, P0a)

        Locate(P0, CfWaistPt, udtAccess.Width / 6, P1)
        LinePt(P0, P1, udtAccess.Width / 6, -DEG2RAD(90), P1)

        AddLineBP(P0, P1)
        AddLineBP(P1, P0a)
        AddLineBP(CfWaistPt, P0a)

        'Place the dart
        LegLength = LINELENGTH(CfWaistPt, P0)

        ' P3 and P4 are each 0.33 of LegLength in from opposite ends. LinePt turns them with
        ' opposite angle signs, and Locate then resets each leg to Width/6 before DrawMarkings.
        Locate(P0, CfWaistPt, LegLength * 0.33, P3)
        Locate(CfWaistPt, P0, LegLength * 0.33, P4)

        LinePt(P3, P0, LegLength * 0.33, gdRAngle, P3a)
        LinePt(P4, CfWaistPt, LegLength * 0.33, -gdRAngle, P4a)

        Locate(P3, P3a, udtAccess.Width / 6, P3a)
        Locate(P4, P4a, udtAccess.Width / 6, P4a)
        DrawMarkings(P3, P3a)
        DrawMarkings(P4, P4a)

        'text the pattern piece
        dpP0.X = -(udtAccess.Width / 4)
        ' This label sits 0.5 below the neck rather than the 1 used by the other outlines.
        dpP0.Y = CfNeckPt.Y - 0.5
        gsPieceName = "Stomacher"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)

            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
            DrawCF(CfWaistPt, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
    End Sub


    Friend Sub TabbedStomacher1()
        gActiveCAD.SetLayer(-1, 101)

        gActiveCAD.SetColor(-1, colUCFront)

        CfNeckPt.X = 0#
        CfNeckPt.Y = udtAccess.Length

        CfWaistPt.X = 0#
        CfWaistPt.Y = 0#

        NeckPt.X = -(udtAccess.Width / 2)
        NeckPt.Y = CfNeckPt.Y

        DrawCF(CfNeckPt, CfWaistPt)

        'draw the neck and fold line dashed
        AddLineBP(CfNeckPt, NeckPt)

        'Place on fold text
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y / 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'Locate the beginning point of the tab
        P0.X = -(udtAccess.Width / 3)
        P0.Y = CfWaistPt.Y

        Locate(P0, NeckPt, udtAccess.Length / 3, P1)
        AddLineBP(NeckPt, P1)

        ' P2 is the tab base on the waist, e.g. (-3, 0) for Width 12.
        P2.X = CfWaistPt.X - (udtAccess.Width / 4)
        P2.Y = CfWaistPt.Y

        ' P0 and P3 start Width/4 in from each end of the P2 to P1 line and are pushed off it with
        ' opposite angle signs; the lines then outline the tab P2, P0, P3, P1.
        Locate(P2, P1, udtAccess.Width / 4, P0)
        Locate(P1, P2, udtAccess.Width / 4, P3)
        LinePt(P2, P0, udtAccess.Width / 4, gdRAngle, P0)
        LinePt(P1, P3, udtAccess.Width / 4, -gdRAngle, P3)

        AddLineBP(P0, P3)
        AddLineBP(P1, P3)
        AddLineBP(P2, P0)
        AddLineBP(CfWaistPt, P2)

        'text the pattern piece
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = CfNeckPt.Y - 1
        gsPieceName = "Stomacher"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)

            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
            DrawCF(CfWaistPt, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
    End Sub


    Friend Sub ButterflyStomacher()
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        CfNeckPt.X = 0
        CfNeckPt.Y = udtAccess.Length

        CfWaistPt.X = 0#
        CfWaistPt.Y = 0#

        ' The neck point sits 1 further out and 1 higher than in the other outlines, e.g. (-7, 15)
        ' with Width 12 and Length 14, while P1 is (-6, 7).
        NeckPt.X = -(udtAccess.Width / 2 + 1)
        NeckPt.Y = CfNeckPt.Y + 1

        P1.X = -(udtAccess.Width / 2)
        P1.Y = udtAccess.Length / 2

        ' A plain line, not DrawCF, and no fold text follow in this outline.
        AddLineBP(CfNeckPt, CfWaistPt)

        ' Both neck arcs meet at the midpoint P0, each with a middle point 0.25 in from its end on
        ' the same horizontal line.
        LocateMid(CfNeckPt, NeckPt, P0)

        dpP0.X = NeckPt.X + 0.25
        dpP0.Y = NeckPt.Y
        AddArcBP(NeckPt, dpP0, P0)

        dpP0.X = CfNeckPt.X - 0.25
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, P0)

        ' P0 is reassigned only after the neck arcs have used the midpoint, e.g. (-8, 0.5) for
        ' Width 12.
        P0.X = -(udtAccess.Width / 2 + 2)
        P0.Y = CfWaistPt.Y + 0.5

        AddLineBP(NeckPt, P1)
        AddLineBP(P1, P0)

        dpP0.X = CfWaistPt.X - 0.25
        dpP0.Y = CfWaistPt.Y
        AddArcBP(P0, dpP0, CfWaistPt)

        'text the pattern piece
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = CfNeckPt.Y - 1
        gsPieceName = "Stomacher"
        DrawText(dpP0, 101)

        ' No center-front extension is drawn here, only the seams.
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
    End Sub

End Module
