''' <summary>
''' Wraps drawing-engine calls so that callers can pass Point2d values instead of separate X and Y
''' numbers. Each wrapper splits its points into coordinate pairs in a fixed order and forwards
''' them. Most go to the active drawing held in gActiveCAD, and three go to static routines on
''' CADEngine.NET.CADControl that need no drawing. Output points are declared ByRef, so coordinates
''' written into their X and Y fields can reach the caller. Only LocatePtArc and FindArcInt catch
''' exceptions, which they report through GeneralError; the other engine wrappers let exceptions
''' pass to their caller, and PtIntersect is plain arithmetic with no engine call.
''' </summary>
Module modFunctionCalls


    Friend Sub LocatePtArc(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d,
                            ByVal dpP2 As Point2d, ByVal Distance As Double, ByRef ReturnPt As Point2d)
        Try
            ' The first arc point is passed a second time, in the slot that LocatePt fills with
            ' its StartPt, so Distance is measured from where the arc begins.
            CADEngine.NET.CADControl.LocatePointAlongAnArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP0.X, dpP0.Y,
                                      Distance, ReturnPt.X, ReturnPt.Y)
        Catch ex As Exception
            ' Reflection supplies this method's own name for the error report; if the engine call
            ' threw, ReturnPt keeps whatever coordinates the caller passed in.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub FindArcInt(ByVal LinePt1 As Point2d, ByVal LinePt2 As Point2d, ByVal ArcPt1 As Point2d, ByVal ArcPt2 As Point2d, _
                            ByVal ArcPt3 As Point2d, ByRef Int1 As Point2d, ByRef Int2 As Point2d, ByRef iReturnVal As Long)
        Try
            'This function returns the intersection points of a line and an arc.
            'Return value iReturnVal: 0 if no intersection; 1 is one point found partially within the bounds of both; 2 if two points found partially within both.
            iReturnVal = CADEngine.NET.CADControl.ComputeLineArcIntersection(LinePt1.X, LinePt1.Y, LinePt2.X, LinePt2.Y, ArcPt1.X, ArcPt1.Y, _
                                                   ArcPt2.X, ArcPt2.Y, ArcPt3.X, ArcPt3.Y, Int1.X, Int1.Y, Int2.X, Int2.Y)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub AddLineBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        gActiveCAD.AddLine(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub AddPointBP(ByVal dpP0 As Point2d)
        gActiveCAD.AddPoint(dpP0.X, dpP0.Y)
    End Sub

    Friend Sub AddArcBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        gActiveCAD.AddArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    Friend Sub AddCircleBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        gActiveCAD.AddCircle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub AddParabolaBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        gActiveCAD.AddParabola(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    Friend Sub AddSymbolBP(ByVal SymName As String, ByVal CenterPoint As Point2d)
        gActiveCAD.AddSymbol(SymName, CenterPoint.X, CenterPoint.Y)
    End Sub

    Friend Sub AddTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        Dim blnReturn As Boolean
        Dim newtext As Long

        ' Each later step runs only if the one before returned True; a False at any point ends the
        ' method without any report.
        blnReturn = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)

        If blnReturn Then
            ' Last fills newtext with a handle, which the next two calls make current and recolour
            ' with udtText.TextColor.
            blnReturn = gActiveCAD.Last(newtext)
            If blnReturn Then
                blnReturn = gActiveCAD.SetCurrentEntity(newtext)
                If blnReturn Then
                    'Important, so that container shows up
                    gActiveCAD.SetColor(newtext, udtText.TextColor)
                End If
            End If
        End If
    End Sub

    Friend Sub AddDesignTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        ' Unlike AddTextBP, the result is ignored and no colour or current entity is set.
        gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
    End Sub

    Friend Sub AlignSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)
        gActiveCAD.AlignSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y)
    End Sub

    Friend Function BreakEntityBP(ByVal EHandle As Long, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Boolean
        BreakEntityBP = gActiveCAD.BreakEntity(EHandle, dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Function

    Friend Sub CopySelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal NumCopies As Integer)
        gActiveCAD.CopySelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, NumCopies)
    End Sub

    Friend Sub DuplicateWithTransformBP(ByVal EHandle As Long, ByVal dpTrans As Point2d, ByVal dpScale As Point2d, ByVal Rotation As Double)
        gActiveCAD.DuplicateEntityWithTransform(EHandle, dpTrans.X, dpTrans.Y, dpScale.X, dpScale.Y, Rotation)
    End Sub

    Friend Sub GetEntityExtentsBP(ByVal EHandle As Long, ByRef dpMin As Point2d, ByRef dpMax As Point2d)
        gActiveCAD.GetEntityExtents(EHandle, dpMin.X, dpMin.Y, dpMax.X, dpMax.Y)
    End Sub

    Friend Function FindEntityBP(ByRef dpP0 As Point2d) As Long
        FindEntityBP = gActiveCAD.FindEntity(dpP0.X, dpP0.Y)
    End Function

    Friend Sub GetArcDataBP(ByRef ArcCenterPoint As Point2d, ByRef ArcRadius As Double, ByRef ArcStartAngle As Double, ByRef ArcSpanAngle As Double)
        ' The entity comes from the global glEHandle0, not from a parameter, so it must already
        ' hold the arc's handle when this is called.
        gActiveCAD.GetArcData(glEHandle0, ArcCenterPoint.X, ArcCenterPoint.Y, ArcRadius, _
                                         ArcStartAngle, ArcSpanAngle)
    End Sub

    Friend Sub GetCurrentZoomBP(ByRef MinWin As Point2d, ByRef MaxWin As Point2d)
        gActiveCAD.GetCurrentZoom(MinWin.X, MinWin.Y, MaxWin.X, MaxWin.Y)
    End Sub

    Friend Sub GetPointBP(ByVal EHandle As Long, ByRef Index As Integer, ByRef dpP0 As Point2d)
        gActiveCAD.GetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    Friend Sub LocatePt(ByVal EHandle As Long, ByVal StartPt As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        gActiveCAD.LocatePointAlongAnEntity(EHandle, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
    End Sub

    Friend Sub LocatePtLine(ByVal StartPt As Point2d, ByVal EndPoint As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        ' As in LocatePtArc, the start point is passed twice, the second time as the point the
        ' distance is measured from.
        CADEngine.NET.CADControl.LocatePointAlongALine(StartPt.X, StartPt.Y, EndPoint.X, EndPoint.Y, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
    End Sub

    Friend Sub MirrorSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal MakeCopy As Boolean)
        gActiveCAD.MirrorSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, MakeCopy)
    End Sub

    Friend Sub MoveSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        gActiveCAD.MoveSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Function PtIntersect(ByVal PointX As Double, ByVal PointY As Double, ByVal gdpFirstPoint As Point2d) As Boolean
        Dim dXDif As Double
        Dim dYDif As Double

        ' The test is per axis, so the matching area is a square 0.02 wide centred on
        ' gdpFirstPoint. For (5.005, 3.0) against (5.0, 3.0), dXDif is 0.005 and dYDif is 0, so
        ' the result is True; at X = 5.02, dXDif is 0.02 and the result stays False.
        dXDif = Math.Abs(PointX - gdpFirstPoint.X)
        dYDif = Math.Abs(PointY - gdpFirstPoint.Y)
        ' When this branch is not taken the function returns its default, False; points exactly
        ' 0.01 apart on either axis already count as no match.
        If (dXDif < 0.01) And (dYDif < 0.01) Then PtIntersect = True
    End Function

    Friend Sub RotateSelectedBP(ByVal dpP0 As Point2d, ByVal Rotation As Double)
        gActiveCAD.RotateSelected(dpP0.X, dpP0.Y, Rotation)
    End Sub

    Friend Sub ScaleSelectedBP(ByVal RefPoint As Point2d, ByVal ScalePoint As Point2d)
        gActiveCAD.ScaleSelected(RefPoint.X, RefPoint.Y, ScalePoint.X, ScalePoint.Y)
    End Sub

    Friend Sub SelectWindowBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        gActiveCAD.SelectWindow(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub SelectCrossingBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        gActiveCAD.SelectCrossing(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub SelectObjectBP(ByVal dpP0 As Point2d)
        gActiveCAD.SelectObject(dpP0.X, dpP0.Y)
    End Sub

    Friend Sub SetPointBP(ByVal EHandle As Long, ByVal Index As Integer, ByVal dpP0 As Point2d)
        gActiveCAD.SetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    Friend Sub SetSymbolScaleBP(ByVal EHandle As Long, ByVal dpScale As Point2d)
        gActiveCAD.SetSymScale(EHandle, dpScale.X, dpScale.Y)
    End Sub

    Friend Sub SymbolPlaceBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        gActiveCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
    End Sub

End Module
