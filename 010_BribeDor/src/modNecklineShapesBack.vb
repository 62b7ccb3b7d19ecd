' Draws the back-bodice neckline on the CAD drawing. It picks a shape from the back-neckline style
' code and calls one drawing routine per shape. Each shape routine re-reads the centre-back neck
' point and builds lines or arcs from it, the side neck point and the neck width and height
' settings. Most shape paths record the drawn edge length in gdBNeckLength. The module-level
' scratch points are shared and overwritten by every routine, so their values only hold within one
' call. The raglan, yoke and box-pleat entry points reuse the same shape routines or the same
' point arithmetic for their own pieces.
Option Strict Off
Option Explicit On

Imports System.Drawing
Module modNecklineShapesBack
    'This file contains public procedures that draw backbodice neckline shapes.

    Private dpP0, dpP1, dpP2 As Point2d
    Private P0, P1, P2, P3 As Point2d

    Private Int1 As Point2d
    ''' <summary>
    ''' Filled by GetExtensions in DrawBackNeckline; DrawYokeBackNeckline reads BExtension without
    ''' refreshing it, so it carries the value from the last DrawBackNeckline call.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Holds the length of the first neckline segment so the second segment's length can be added
    ''' to it before storing gdBNeckLength.
    ''' </summary>
    Private LegLength As Double

    ''' <summary>
    ''' Refreshed by GetCbNeckPoint at the start of each shape routine, so it always reflects the
    ''' current centre-back neck point when used.
    ''' </summary>
    Private CenterBackNeckPt As Point2d


    ''' <summary>
    ''' Set from a global point and passed by value to the shape routines, whose own BNeckPt
    ''' parameter hides this field inside them.
    ''' </summary>
    Private BNeckPt As Point2d

    ''' <summary>
    ''' Result of gActiveCAD.Last; the mirror-line data is attached only when a last entity handle
    ''' was obtained.
    ''' </summary>
    Private bReturnVal As Boolean

    ''' <summary>
    ''' Sets the back layer and colour, loads the extensions, copies the global side neck point and
    ''' dispatches on the neckline style, then restores layer 100 with colUFront.
    ''' </summary>
    Friend Sub DrawBackNeckline(ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        'This sub draws back neckline shape
        'Set layer
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        'Modification began on 06/18/02
        'Get extensions
        GetExtensions(FExtension, BExtension)
        'Modification ended on 06/18/02
        'Get CB point for neckline
        Dim CbNeckPt As Point2d
        ' CbNeckPt is only used by the style 6 branch; the other shapes fetch the centre-back
        ' point themselves.
        GetCbNeckPoint(CbNeckPt)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        'Get shoulder point here
        Dim ShoulderPoint As Point2d
        ShoulderPoint.X = gdpBShldPt.X
        ShoulderPoint.Y = gdpBShldPt.Y
        'Get armscye point here
        Dim ArmscyeLevel As Double
        ArmscyeLevel = gdpBShldPt.Y - (gdpBShldPt.Y - gdpBArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        'get default style if necessary
        If udtStyle.BNeckline = 0 Then udtStyle.BNeckline = 1
        ' A zero style code is rewritten to 1 (jewel) in udtStyle itself, so later readers also
        ' see 1. Codes 1 and 100 draw jewel, 2 scoop, 3 V, 4 curved vee and 5 square; any unlisted
        ' code draws nothing, but the layer is still restored.
        Select Case udtStyle.BNeckline
            Case 1, 100
                DrawBackJewelNeckline(BNeckPt)
            Case 2
                DrawBackScoopNeckline(BNeckPt)
            Case 5
                DrawBackSquareNeckline(BNeckPt)
            Case 3
                DrawBackVNeckline(BNeckPt)
            Case 4
                DrawBackCurvedVeeNeckline(BNeckPt)
            Case 6
                ' Style 6 passes a point half a unit right of centre back at the same height, and
                ' it does not update gdBNeckLength.
                dpP1.X = CbNeckPt.X + 0.5
                dpP1.Y = CbNeckPt.Y
                'Draw back lower portion jewel neckline
                AddArcBP(CbNeckPt, dpP1, BNeckPt)
        End Select

        ' Restores the front layer and colour so drawing that follows does not land on the back
        ' layer.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub
    ''' <summary>
    ''' Handles three dart cases. BDarts 2 splits the neck curve around a neckline dart, BDarts 4
    ''' uses centre-back dart points, and any other value draws one arc shaped by the neck width and
    ''' height settings.
    ''' </summary>
    Friend Sub DrawBackJewelNeckline(ByVal BNeckPt As Point2d)
        'This sub draws lower part of back jewel neckline shape
        GetCbNeckPoint(CenterBackNeckPt)
        If udtStyle.BDarts = 2 Then
            ' Component flag 1 places the dart at the torso dart position measured in from centre
            ' back, lets CalcBackNecklineDarts work from the local neck point, and then writes
            ' that point back to gdpBNeckPt.
            If giComponentFlag = 1 Then
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
                CalcBackNecklineDarts(dpP0, CenterBackNeckPt.Y, BNeckPt)
                ' Moves the right dart point along its line from dpP0 so its distance from dpP0
                ' matches the left leg length, which makes the two dart legs equal.
                LegLength = LINELENGTH(dpP0, gdpLeftBackDt)
                Locate(dpP0, gdpRightBackDt, LegLength, gdpRightBackDt)
                'Update back neckline point here
                gdpBNeckPt.X = BNeckPt.X
                gdpBNeckPt.Y = BNeckPt.Y
            End If
            ' Flag 2 (yoke) draws one arc straight from centre back to the neck point with no
            ' darts and leaves gdBNeckLength unchanged.
            Select Case giComponentFlag
                Case 2
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CenterBackNeckPt.Y
                    dpP1.X = -(gdBodyWidth - 0.5)
                    dpP1.Y = CenterBackNeckPt.Y
                    'Draw back lower portion jewel neckline
                    AddArcBP(CenterBackNeckPt, dpP1, BNeckPt)
                ' Draws the dart legs and trues the shoulder dart first, then draws the neckline
                ' as two arcs: centre back to the left dart leg and right dart leg to the neck
                ' point. The gap between the legs is left open.
                Case Else
                    'Modification began on 06/10/02
                    'Draw back dart legs
                    DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                    'Draw back shoulder darts
                    TrueBackShoulderDart()
                    dpP1.X = CenterBackNeckPt.X + 0.5
                    dpP1.Y = CenterBackNeckPt.Y
                    ' Garment type 1 draws the same arcs through DrawArcMarkings instead of plain
                    ' arcs.
                    If giGarmentType = 1 Then
                        'Draw back lower portion jewel neckline with markings
                        DrawArcMarkings(CenterBackNeckPt, dpP1, gdpLeftBackDt)
                    Else
                        'Draw back lower portion jewel neckline
                        AddArcBP(CenterBackNeckPt, dpP1, gdpLeftBackDt)
                    End If
                    ' The first arc's length is saved before P0 and dpP1 are reused, so the total
                    ' excludes the dart opening.
                    LegLength = LENGTHOFARC(CenterBackNeckPt, dpP1, gdpLeftBackDt)
                    ' The middle point of the second arc sits 0.25 from the right dart leg toward
                    ' the neck point and is lowered by 0.1, which bends that short arc slightly.
                    Locate(gdpRightBackDt, BNeckPt, 0.25, P0)
                    P0.Y = P0.Y - 0.1
                    If giGarmentType = 1 Then
                        DrawArcMarkings(gdpRightBackDt, P0, BNeckPt)
                    Else
                        AddArcBP(gdpRightBackDt, P0, BNeckPt)
                    End If
                    ' Finished neck length equals the second arc plus the first, for example 2.1 +
                    ' 0.9 = 3.0.
                    gdBNeckLength = LENGTHOFARC(gdpRightBackDt, P0, BNeckPt) + LegLength
                    'Modification ended on 06/10/02
            End Select
        ElseIf udtStyle.BDarts = 4 Then
            ' dpP0 is set here but not passed on; centre dart geometry comes from
            ' CalcBackCenterDarts through global points.
            dpP0.X = -(gdBodyWidth - 3)
            dpP0.Y = 0
            ' For a yoke the dart calculation is skipped, so the arc uses whatever gdpCbNeck,
            ' gdpBDartMidNeck and gdpBNeckPt already hold.
            If giComponentFlag <> 2 Then
                '2 = Yoke
                CalcBackCenterDarts(CenterBackNeckPt.Y, BNeckPt)
            End If
            If giGarmentType = 1 Then
                DrawArcMarkings(gdpCbNeck, gdpBDartMidNeck, gdpBNeckPt)
            Else
                AddArcBP(gdpCbNeck, gdpBDartMidNeck, gdpBNeckPt)
            End If
            gdBNeckLength = LENGTHOFARC(gdpCbNeck, gdpBDartMidNeck, gdpBNeckPt)
        Else
            ' Arc middle point lies half a unit in from the body edge at -gdBodyWidth, shifted by
            ' the neck settings; with gdBodyWidth 8 and both settings 0 it is (-7.5, centre-back
            ' Y).
            dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
            dpP1.Y = CenterBackNeckPt.Y + udtSetting.BNeckHeight
            'Draw back lower portion jewel neckline
            If giGarmentType = 1 Then
                DrawArcMarkings(CenterBackNeckPt, dpP1, BNeckPt)
            Else
                AddArcBP(CenterBackNeckPt, dpP1, BNeckPt)
            End If
            gdBNeckLength = LENGTHOFARC(CenterBackNeckPt, dpP1, BNeckPt)
        End If
    End Sub
    ''' <summary>
    ''' Draws an arc from centre back down to a lowered point, then a straight line from there to
    ''' the neck point. The edge length is the arc plus the line.
    ''' </summary>
    Friend Sub DrawBackScoopNeckline(ByVal BNeckPt As Point2d)
        'This sub draws lower part of back scoop neckline
        'Get CB point for neckline
        GetCbNeckPoint(CenterBackNeckPt)
        dpP1.X = CenterBackNeckPt.X + 0.25
        dpP1.Y = CenterBackNeckPt.Y
        ' The lowered point is measured from the global gdpBNeckPt, not from the passed point.
        ' With gdpBNeckPt.X -5 and zero settings it is (-5.6875, centre-back Y + 1.8125).
        dpP2.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP2.Y = CenterBackNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddArcBP(CenterBackNeckPt, dpP1, dpP2)
        LegLength = LENGTHOFARC(CenterBackNeckPt, dpP1, dpP2)

        ' Recomputed to the same values as dpP2, so the straight line starts exactly where the arc
        ' ended.
        dpP0.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP0.Y = CenterBackNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        'Connect neckline points on the right side
        AddLineBP(dpP0, BNeckPt)
        gdBNeckLength = LegLength + LINELENGTH(dpP0, BNeckPt)
    End Sub
    ''' <summary>
    ''' Builds a corner point one unit in from the neck point, at centre-back height plus the neck
    ''' settings. Two lines meet at that corner; gdBNeckLength is not updated here.
    ''' </summary>
    Friend Sub DrawBackSquareNeckline(ByVal BNeckPt As Point2d)
        'Get CB point for neckline
        GetCbNeckPoint(CenterBackNeckPt)
        'Delineate square neckline shape for back bodice
        dpP0.X = BNeckPt.X - 1 + udtSetting.BNeckWidth
        ' The corner is recomputed identically before the second line, so both lines share the
        ' corner.
        dpP0.Y = CenterBackNeckPt.Y + udtSetting.BNeckHeight
        AddLineBP(dpP0, BNeckPt)
        dpP0.X = BNeckPt.X - 1 + udtSetting.BNeckWidth
        dpP0.Y = CenterBackNeckPt.Y + udtSetting.BNeckHeight
        AddLineBP(dpP0, CenterBackNeckPt)
    End Sub
    ''' <summary>
    ''' Draws a straight edge from centre back to the neck point; only the no-closure case (0) adds
    ''' markings and seam allowance.
    ''' </summary>
    Friend Sub DrawBackVNeckline(ByVal BNeckPt As Point2d)
        'Get CB point for neckline
        GetCbNeckPoint(CenterBackNeckPt)
        ' Closure 0 draws a plain line for garment type 5 and marked lines otherwise; seam
        ' allowance is built only for other garment types and only when SeamAll is positive.
        Select Case udtStyle.BClosure
            Case 0
                If giGarmentType = 5 Then
                    AddLineBP(CenterBackNeckPt, BNeckPt)
                Else
                    DrawMarkings(CenterBackNeckPt, BNeckPt)
                End If
                gdBNeckLength = LINELENGTH(CenterBackNeckPt, BNeckPt)
                If giGarmentType <> 5 Then
                    'Apply seam allowance to neck edge
                    If udtSetting.SeamAll > 0 Then
                        ' P0 and P1 are points a seam allowance in from each end of the neck edge,
                        ' each offset sideways by the seam allowance. Their line is intersected
                        ' with the vertical centre-back line to get Int1.
                        Locate(CenterBackNeckPt, BNeckPt, udtSetting.SeamAll, P0)
                        LinePt(CenterBackNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                        Locate(BNeckPt, CenterBackNeckPt, udtSetting.SeamAll, P1)
                        LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        dpP1.X = CenterBackNeckPt.X
                        dpP1.Y = 0
                        'Find point of intersection
                        FindInt(P0, P1, CenterBackNeckPt, dpP1, Int1)
                        ' Draws the offset seam line up to centre back, extends the centre-back
                        ' line to Int1 and then closes the allowance at the shoulder end with two
                        ' short seam lines.
                        DrawHemlineSeam(P1, Int1)
                        DrawCB(CenterBackNeckPt, Int1)
                        Locate(P1, P0, -udtSetting.SeamAll, P0)
                        DrawHemlineSeam(P1, P0)
                        LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
                        DrawHemlineSeam(P0, P1)
                    End If
                End If
            ' With any closure the edge is a plain line and no seam allowance is drawn.
            Case Else
                AddLineBP(CenterBackNeckPt, BNeckPt)
                gdBNeckLength = LINELENGTH(CenterBackNeckPt, BNeckPt)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the back neck as an arc from centre back to the neck point; only closure 0 adds
    ''' markings and a curved seam allowance.
    ''' </summary>
    Friend Sub DrawBackCurvedVeeNeckline(ByVal BNeckPt As Point2d)
        'Delineate curvedvee neckline shape for back bodice
        GetCbNeckPoint(CenterBackNeckPt)
        ' Closure 0 builds the arc middle point from the body edge plus 0.25 and the neck
        ' settings; garment type 5 gets a plain arc and other types get marked arcs.
        Select Case udtStyle.BClosure
            Case 0
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CenterBackNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                If giGarmentType = 5 Then
                    AddArcBP(CenterBackNeckPt, dpP1, BNeckPt)
                Else
                    DrawArcMarkings(CenterBackNeckPt, dpP1, BNeckPt)
                End If
                gdBNeckLength = LENGTHOFARC(CenterBackNeckPt, dpP1, BNeckPt)
                If giGarmentType <> 5 Then
                    'Apply seam allowance to neck edge
                    If udtSetting.SeamAll > 0 Then
                        dpP1.X = CenterBackNeckPt.X + 0.25 + udtSetting.BNeckWidth
                        dpP1.Y = CenterBackNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                        ' P2 is 3 units along the arc and P3 is a seam allowance less; P2 is then
                        ' pushed out by the seam allowance, perpendicular to P3→P2, giving a
                        ' middle point for the curved seam line.
                        LocatePtArc(CenterBackNeckPt, dpP1, BNeckPt, 3, P2)
                        LocatePtArc(CenterBackNeckPt, dpP1, BNeckPt, 3 - udtSetting.SeamAll, P3)
                        LinePt(P2, P3, udtSetting.SeamAll, -gdRAngle, P2)
                        Locate(CenterBackNeckPt, BNeckPt, udtSetting.SeamAll, P0)
                        LinePt(CenterBackNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                        Locate(BNeckPt, CenterBackNeckPt, udtSetting.SeamAll, P1)
                        LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        ' Int1 is the centre-back point moved by exactly one seam allowance, where
                        ' the curved allowance meets centre back.
                        Int1.X = CenterBackNeckPt.X
                        Int1.Y = CenterBackNeckPt.Y + udtSetting.SeamAll
                        dpP1.X = CenterBackNeckPt.X + 0.25 + udtSetting.BNeckWidth
                        dpP1.Y = Int1.Y + 0.25 + udtSetting.BNeckHeight
                        ' Curved seam from the shoulder-end offset P1 through P2 to Int1, then the
                        ' centre-back extension and the two lines closing the allowance at the
                        ' shoulder end.
                        DrawHemlineSeamCurve(P1, P2, Int1)
                        DrawCB(CenterBackNeckPt, Int1)
                        Locate(P1, P0, -udtSetting.SeamAll, P0)
                        DrawHemlineSeam(P1, P0)
                        LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
                        DrawHemlineSeam(P0, P1)
                    End If
                End If
            ' Closed backs get only the arc, with its middle point measured from the centre-back
            ' X.
            Case Else
                dpP1.X = CenterBackNeckPt.X + 0.25 + udtSetting.BNeckWidth
                dpP1.Y = CenterBackNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                AddArcBP(CenterBackNeckPt, dpP1, BNeckPt)
                gdBNeckLength = LENGTHOFARC(CenterBackNeckPt, dpP1, BNeckPt)
        End Select
    End Sub
    ''' <summary>
    ''' Finds the raglan neck point 1.25 along the back neck arc and redraws the back neckline
    ''' ending there, on layer 104 in colUBack.
    ''' </summary>
    Friend Sub DrawRaglanBackNeckline()
        ' Draw the back raglan neck line and CB line using the input raglan bust

        ' First set the proper layer to draw on
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        ' Calculate the raglan neck point
        dpP1.X = -(gdBodyWidth - 0.5)
        Dim RaglanPt As Point2d
        GetCbNeckPoint(RaglanPt)
        dpP1.Y = RaglanPt.Y
        LocatePtArc(gdpBNeckPt, dpP1, RaglanPt, 1.25, gdpRaglanBMidNeck)

        ' Now we set the back raglan neck line using the raglan neck point as the CB point
        BNeckPt.X = gdpRaglanBMidNeck.X
        BNeckPt.Y = gdpRaglanBMidNeck.Y
        ' Only codes 1, 2, 3 and 5 are drawn; code 0 is not defaulted here, so it draws nothing,
        ' and neither do codes 4 and 6.
        Select Case udtStyle.BNeckline
            Case 1
                DrawBackJewelNeckline(BNeckPt)
            Case 2
                DrawBackScoopNeckline(BNeckPt)
            Case 5
                DrawBackSquareNeckline(BNeckPt)
            Case 3
                DrawBackVNeckline(BNeckPt)
        End Select

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub
    ''' <summary>
    ''' Draws the yoke's back neck, centre-back edge and closure markings on layer 132. It does not
    ''' restore the previous layer afterwards.
    ''' </summary>
    Friend Sub DrawYokeBackNeckline(ByVal YokeDepth As Double)
        Dim LeftBNeckCornerPt As Point2d, CbNeckPt As Point2d, YokeEndPt As Point2d
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        GetCbNeckPoint(CbNeckPt)
        ' The yoke's lower centre-back corner sits on the centre-back line at the yoke depth.
        YokeEndPt.X = -gdBodyWidth
        YokeEndPt.Y = YokeDepth
        ' The neck corner is the global neck point for dart codes 0, 1, 3 and 5; code 2 takes it
        ' from the neckline dart calculation 3 units in from centre back. Other codes draw no neck
        ' edge below.
        Select Case udtStyle.BDarts
            Case 0, 1, 3, 5
                LeftBNeckCornerPt.X = gdpBNeckPt.X
                LeftBNeckCornerPt.Y = gdpBNeckPt.Y
            Case 2
                dpP0.X = -(gdBodyWidth - 3)
                dpP0.Y = 0
                CalcBackNecklineDarts(dpP0, CbNeckPt.Y, LeftBNeckCornerPt)
        End Select
        Select Case udtStyle.BDarts
            Case 0, 1, 3, 5
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight
                AddArcBP(CbNeckPt, dpP1, LeftBNeckCornerPt)
                gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, LeftBNeckCornerPt)
            Case 2
                'draw underarm legs
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight
                AddArcBP(CbNeckPt, dpP1, gdpLeftBackDt)
                LegLength = LENGTHOFARC(CbNeckPt, dpP1, gdpLeftBackDt)
                Locate(gdpRightBackDt, LeftBNeckCornerPt, 0.25, P0)
                P0.Y = P0.Y - 0.1
                AddArcBP(gdpRightBackDt, P0, LeftBNeckCornerPt)
                gdBNeckLength = LegLength + LENGTHOFARC(gdpRightBackDt, P0, LeftBNeckCornerPt)
                'Modification began on 06/10/02
                DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                'Draw back shoulder darts
                TrueBackShoulderDart()
                'Modification ended on 06/10/02
        End Select
        ' Closures 1 and 2 draw a plain centre-back line; 3 and 4 add a button extension; 0 draws
        ' a centre-back mirror line unless YokeSeam is 4.
        Select Case udtStyle.BClosure
            Case 1, 2
                AddLineBP(YokeEndPt, CbNeckPt)
                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CbNeckPt.Y - 1
            ' Stores the finished centre-back length and button start height, then outlines the
            ' extension BExtension beyond centre back between the neck and yoke-depth levels.
            Case 3, 4
                DrawCB(YokeEndPt, CbNeckPt)
                gdFinCBLength = LINELENGTH(YokeEndPt, CbNeckPt) 'Add length of CB to finished CB length
                gdBStartButton = CbNeckPt.Y
                'Draw button and bind extension markings
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbNeckPt.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = YokeEndPt.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbNeckPt.Y
                AddLineBP(CbNeckPt, dpP1)
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = YokeDepth
                AddLineBP(YokeEndPt, dpP1)
                'Label button marking
                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CbNeckPt.Y - 1
                DrawCBText(dpP0)
            ' The centre-back line becomes the last entity, and its handle is tagged with
            ' mirror-line data so the piece can be treated as cut on the fold.
            Case 0
                If udtStyle.YokeSeam <> 4 Then
                    DrawCB(YokeEndPt, CbNeckPt)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then
                        SetMirrorLineXData(glEHandle0)
                    End If
                End If
        End Select
        ' Seam allowance marks are drawn only for closure 0: one seam allowance above the neck
        ' corner and one below the yoke end.
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.BClosure
                Case 0
                    'Draw top edge seam allowance
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                    DrawHemlineSeam(CbNeckPt, dpP1)
                    'Draw bottom edge seam allowance
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = YokeEndPt.Y - udtSetting.SeamAll
                    DrawHemlineSeam(YokeEndPt, dpP1)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Moves the centre-back line out by half the pleat width and draws the pleat edge, neck
    ''' extension and hem or seam marks across it.
    ''' </summary>
    Friend Sub DrawCenterBackBoxPleat(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
        'This sub draws box pleat on center back of bodice and performs the necessary alterations
        Select Case udtStyle.BNeckline
            ' For necklines 1 and 7 without a yoke the pleat top is lowered to follow the neck
            ' curve; with pleat width 3 it sits 1.5 out and 0.25 + 1 = 1.25 lower.
            Case 1, 7
                gdpCbPleatAtNeck.X = CbNeckPt.X - udtSetting.PleatWidth / 2
                If udtStyle.BYoke Then
                    gdpCbPleatAtNeck.Y = CbNeckPt.Y
                Else
                    gdpCbPleatAtNeck.Y = CbNeckPt.Y + 0.25 + udtSetting.PleatWidth / 3
                End If
            Case Else
                gdpCbPleatAtNeck.X = CbNeckPt.X - udtSetting.PleatWidth / 2
                gdpCbPleatAtNeck.Y = CbNeckPt.Y
        End Select
        ' The neck edge is extended across the pleat only when there is no yoke, because a yoke
        ' has its own neck edge.
        If udtStyle.BYoke = False Then
            Select Case udtStyle.BNeckline
                Case 1, 7
                    'Draw arc markings for neck edge
                    dpP1.X = CbNeckPt.X - 0.25
                    dpP1.Y = CbNeckPt.Y
                    DrawArcMarkings(CbNeckPt, dpP1, gdpCbPleatAtNeck)
                Case Else
                    'Draw markings for neck edge
                    DrawMarkings(CbNeckPt, gdpCbPleatAtNeck)
            End Select
        End If
        ' The pleat edge line runs from the pleat top straight down to hem level.
        dpP1.X = gdpCbPleatAtNeck.X
        dpP1.Y = CbHem.Y
        DrawCB(gdpCbPleatAtNeck, dpP1)
        ' Without seam allowance the hemline is carried across the pleat instead.
        If udtSetting.SeamAll = 0 Then
            dpP1.X = gdpCbPleatAtNeck.X
            dpP1.Y = CbHem.Y
            DrawHemline(CbHem, dpP1)
        End If
        ' With seam allowance, neck-edge marks span the pleat, curved for necklines 1 and 7 and
        ' straight otherwise.
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.BNeckline
                Case 1, 7
                    'Draw seam allowance marking for neck edge
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
                    dpP1.X = CbNeckPt.X - 0.25
                    dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                    DrawArcMarkings(gdpCbPleatAtNeck, dpP1, dpP0)
                Case Else
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                    dpP1.X = gdpCbPleatAtNeck.X
                    dpP1.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                    DrawMarkings(dpP0, dpP1)
                    dpP0.X = gdpCbPleatAtNeck.X
                    dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                    DrawMarkings(dpP0, gdpCbPleatAtNeck)
            End Select
            'Modification began on 06/18/02
            Select Case udtStyle.HemShape
                ' Hem shapes 1, 3 and 4 mark the hem allowance only when HemlineTreatment is 0;
                ' other shapes mark the ordinary seam allowance at the hem.
                Case 1, 3, 4
                    'Modification ended on 06/18/02
                    If udtStyle.HemlineTreatment = 0 Then
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = gdpCbPleatAtNeck.X
                        dpP0.Y = CbHem.Y
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                Case Else
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = CbHem.Y - udtSetting.SeamAll
                    dpP1.X = gdpCbPleatAtNeck.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = gdpCbPleatAtNeck.X
                    dpP0.Y = CbHem.Y
                    dpP1.X = gdpCbPleatAtNeck.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If
    End Sub
End Module
