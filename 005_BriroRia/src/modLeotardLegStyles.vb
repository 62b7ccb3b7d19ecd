' Draws the leg-opening curves and centre seam lines of a leotard's front and back pattern pieces,
' picking one of four cut shapes from udtStyle.LeotardLegStyle. FrontLegCut works leftwards from X
' = 0, where the centre front lies. BackLegCut writes each width as -(gdBodyWidth - w), so its
' centre back lies on X = -gdBodyWidth. Depths run downward as negative Y from 0. Each sub stores
' the length of the leg curve it draws in gdFLegLength or gdBLegLength, and both reuse this
' module's scratch points.
Option Explicit On
Module modLeotardLegStyles
    ''' <summary>
    ''' Module-level scratch points and lengths shared by both subs, so each call overwrites
    ''' whatever the previous call left in them.
    ''' </summary>
    Private CfWaistPt As Point2d, CfCrotchPt As Point2d
    Private CbWaistPt As Point2d, CbCrotchPt As Point2d
    Private lReturnVal As Long, Int1 As Point2d, Int2 As Point2d
    Private Inseam As Point2d, Ss As Point2d, FCrotchExt As Double, BCrotchExt As Double
    Private CrotchInt As Point2d, MidHip As Point2d, MidCrotch As Point2d
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, CrotchPt As Point2d
    Private LegLength As Double
    Private P0 As Point2d, P1 As Point2d, P3 As Point2d
    Private TempLegLength As Double, bReturnVal As Boolean
    ''' <summary>
    ''' Draws the front leg curve from BWaistPt to the inseam at crotch depth, then the centre front
    ''' line, its mirror tag, the crotch line and any seam extensions.
    ''' </summary>
    Friend Sub FrontLegCut(BWaistPt As Point2d, CFront As Double, FWaist As Double, FHip As Double, nHipDepth As Double, FInseam As Double, Crotch As Double)
        ' A style outside 1 to 4 matches no case, so no leg curve is drawn and gdFLegLength keeps
        ' its earlier value, but the centre front is still drawn.
        Select Case udtStyle.LeotardLegStyle
            Case 1
                ' Style 1 follows the side down to the hip. The control point sits 0.25 directly
                ' above the hip point, so the arc comes into the hip vertically.
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -FHip : dpP2.Y = -nHipDepth
                AddArcBP(BWaistPt, dpP1, dpP2)
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                dpP0.X = -FHip : dpP0.Y = -nHipDepth
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)
                ' Only the hip-to-inseam arc counts as the front leg length.
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            Case 2
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                ' The waist-to-hip arc is only measured here, not drawn. P0 is the cut point at
                ' half its length, and P1 lies 0.25 before P0. For an 8-unit arc, P0 is at 4 and
                ' P1 is at 3.75.
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, (LegLength / 2) - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 3
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                ' Taking a quarter of the length raises the cut: for an 8-unit arc, P0 is at 2 and
                ' P1 is at 1.75.
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 4, P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, (LegLength / 4) - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 4
                dpP0.X = -FWaist : dpP0.Y = 0
                dpP1.X = -FHip : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip : dpP2.Y = -(nHipDepth - 0.125)
                ' Style 4 places P0 on the hip side line at a negated distance of gdCrotchDepth
                ' minus udtSetting.HipDepth, and P1 at a distance 0.25 smaller in size. With
                ' depths of 10 and 8, these distances are -2 and -1.75.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y - 0.05
                dpP1.X = -FInseam : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -FInseam : dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
        End Select
        'Center Front

        CfWaistPt.X = 0 : CfWaistPt.Y = CFront
        CfCrotchPt.X = 0 : CfCrotchPt.Y = -Crotch
        DrawCF(CfWaistPt, CfCrotchPt)
        ' Last must come directly after DrawCF so that the handle fetched is the centre front
        ' line, which is then tagged as the mirror line. The tag is skipped when Last returns
        ' False.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP1.X = -FInseam : dpP1.Y = -Crotch
        ' The crotch line joins the centre front to the inseam end of the leg curve.
        AddLineBP(CfCrotchPt, dpP1)
        ' With a seam allowance, the centre front is extended past both ends. A SeamAll of 0.375
        ' adds pieces from -Crotch to -Crotch - 0.375 and from CFront to CFront + 0.375. These are
        ' drawn after Last, so they are not tagged.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfCrotchPt.X : dpP1.Y = CfCrotchPt.Y - udtSetting.SeamAll
            DrawCF(CfCrotchPt, dpP1)
            dpP1.X = CfWaistPt.X : dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
            DrawCF(CfWaistPt, dpP1)
        End If
    End Sub
    ''' <summary>
    ''' Back counterpart of FrontLegCut: it draws the same kind of elements, measured from the
    ''' centre back at X = -gdBodyWidth.
    ''' </summary>
    Friend Sub BackLegCut(BWaistPt As Point2d, CBack As Double, BWaist As Double, BHip As Double, nHipDepth As Double, BInseam As Double, Crotch As Double)
        Select Case udtStyle.LeotardLegStyle
            Case 1
                ' Style 1 on the back draws a waist-to-hip arc and a diagonal arc stepping 2 then
                ' 2.75 in and down from the hip. It then draws an arc ending 0.25 above crotch at
                ' the inseam, closed by a 0.25 vertical line.
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -nHipDepth
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = -(nHipDepth - 0.125)
                dpP1.X = -(gdBodyWidth - (BHip - 2)) : dpP1.Y = -(nHipDepth + 2)
                dpP2.X = -(gdBodyWidth - (BHip - 2.75)) : dpP2.Y = -(nHipDepth + 2.75)
                AddArcBP(dpP0, dpP1, dpP2)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - (BHip - 2.75)) : dpP0.Y = -(nHipDepth + 2.75)
                dpP1.X = -(gdBodyWidth - BInseam - 0.15) : dpP1.Y = -(Crotch - 0.5)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -(Crotch - 0.25)
                AddArcBP(dpP0, dpP1, dpP2)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                'Next Short line
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BInseam) : dpP1.Y = -(Crotch - 0.25)
                AddLineBP(dpP0, dpP1)
                ' The back length adds the diagonal arc, the inseam arc and the 0.25 closing line,
                ' leaving out the waist-to-hip arc. For example, arcs of 3.9 and 4.1 give 8.25.
                gdBLegLength = LegLength + TempLegLength + 0.25
            Case 2
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                ' This uses the same half-length cut as front style 2, but on the back hip line.
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, (LegLength / 2) - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                'Creating Angle Curve
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                ' LocateMid gets the crotch point and P0, with P1 last. Both curves below start at
                ' P1. The angle curve ends at P0, with its control point 0.25 left of P0 and 0.25
                ' below it.
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25 : dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                'Ending with Inseam Curve
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                ' The back length is the angle curve plus the inseam curve; the short arc on the
                ' waist side is not counted.
                gdBLegLength = LegLength + TempLegLength
            Case 3
                dpP0.X = -(gdBodyWidth - BWaist) : dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                ' A quarter-length cut, as in front style 3: an 8-unit arc puts P0 at 2.
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 4, P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, (LegLength / 4) - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                'Creating Angle Curve
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25 : dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                'Ending with Inseam Curve
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            Case 4
                dpP0.X = -(gdBodyWidth - BWaist) : dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(nHipDepth - 0.125)
                ' The distances are the same as in front style 4, taken along the back hip side
                ' line.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BWaistPt, P1, P0)
                'Creating Angle Curve
                dpP0.X = -(gdBodyWidth - BInseam) : dpP0.Y = -Crotch
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25 : dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                'Ending with Inseam Curve
                dpP1.X = -(gdBodyWidth - (BInseam + 0.25)) : dpP1.Y = (-Crotch + 0.25)
                dpP2.X = -(gdBodyWidth - BInseam) : dpP2.Y = -Crotch
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
        End Select
        'Center Back
        CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = CBack
        CbCrotchPt.X = -gdBodyWidth : CbCrotchPt.Y = -Crotch
        DrawCB(CbWaistPt, CbCrotchPt)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP1.X = -(gdBodyWidth - BInseam) : dpP1.Y = -Crotch
        AddLineBP(CbCrotchPt, dpP1)
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CbCrotchPt.X : dpP1.Y = CbCrotchPt.Y - udtSetting.SeamAll
            DrawCB(CbCrotchPt, dpP1)
            dpP1.X = CbWaistPt.X : dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
            DrawCB(CbWaistPt, dpP1)
        End If
    End Sub
End Module
