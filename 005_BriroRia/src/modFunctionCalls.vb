''' <summary>
''' Thin wrappers that unpack Point2d arguments into the separate X and Y values the CAD engine
''' takes, and write engine outputs back into ByRef Point2d arguments. Most calls act on whatever
''' drawing gActiveCAD currently refers to, so the caller must set it first; the two
''' symbol-placement helpers at the end target the front and back drawings instead. Only the two
''' static geometry calls at the top catch exceptions; the rest let engine errors reach the caller.
''' PtIntersect is pure arithmetic and touches no drawing.
''' </summary>
Module modFunctionCalls

    ''' <summary>
    ''' dpP0 is passed both as the arc's first point and as the point the distance is measured from,
    ''' so Distance runs along the arc starting at dpP0. An exception is reported through
    ''' GeneralError with this method's name and is not rethrown, so the caller gets no signal
    ''' beyond that report.
    ''' </summary>
    Friend Sub LocatePtArc(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal Distance As Double, ByRef ReturnPt As Point2d)

        Try
            CADEngine.NET.CADControl.LocatePointAlongAnArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP0.X, dpP0.Y, Distance, ReturnPt.X, ReturnPt.Y)

        Catch ex As Exception
            ' Get the name of the current method and report it along with the exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' The line is given by two points and the arc by three, and both intersection slots are filled
    ''' through ByRef. iReturnVal is assigned only if the engine call returns, so after a reported
    ''' exception it keeps its prior value.
    ''' </summary>
    Friend Sub FindArcInt(ByVal LinePt1 As Point2d, ByVal LinePt2 As Point2d, ByVal ArcPt1 As Point2d, ByVal ArcPt2 As Point2d, ByVal ArcPt3 As Point2d, ByRef Int1 As Point2d, ByRef Int2 As Point2d, ByRef iReturnVal As Long)
        Try
            iReturnVal = CADEngine.NET.CADControl.ComputeLineArcIntersection(LinePt1.X, LinePt1.Y, LinePt2.X, LinePt2.Y, ArcPt1.X, ArcPt1.Y, ArcPt2.X, ArcPt2.Y, ArcPt3.X, ArcPt3.Y, Int1.X, Int1.Y, Int2.X, Int2.Y)

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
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
    ''' <summary>
    ''' Adds the text and then colours it with colMarking. Last fetches the handle of the newest
    ''' entity, which relies on AddText having just appended this text. If AddText or Last fails,
    ''' the text is missing or stays uncoloured, and no error is raised.
    ''' </summary>
    Friend Sub AddTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        Dim lHand As Long
        Dim bReturn As Boolean
        Dim Color As Color

        bReturn = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
        If bReturn Then
            bReturn = gActiveCAD.Last(lHand)
            If bReturn Then
                gActiveCAD.SetCurrentEntity(lHand)
                Color = colMarking
                gActiveCAD.SetColor(lHand, Color)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike AddTextBP, this does not recolour the text or change the current entity.
    ''' </summary>
    Friend Sub AddDesignTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        'Used for rotated text in boxes on design forms

        gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)

    End Sub

    Friend Sub AlignSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)

        gActiveCAD.AlignSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y)

    End Sub
    ''' <summary>
    ''' Returns the engine's Boolean result, so the caller can tell whether the break took place.
    ''' </summary>
    Friend Function BreakEntityBP(ByVal EHandle As Long, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Boolean

        BreakEntityBP = gActiveCAD.BreakEntity(EHandle, dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)

    End Function

    Friend Sub CopySelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal NumCopies As Integer)

        gActiveCAD.CopySelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, NumCopies)

    End Sub
    Friend Sub DuplicateWithTransformBP(ByVal EHandle As Long, ByVal dpTrans As Point2d, ByVal dpScale As Point2d, ByVal Rotation As Double)

        gActiveCAD.DuplicateEntityWithTransform(EHandle, dpTrans.X, dpTrans.Y, dpScale.X, dpScale.Y, Rotation)

    End Sub
    ''' <summary>
    ''' dpMin and dpMax are filled in place with the entity's extents from the engine.
    ''' </summary>
    Friend Sub GetEntityExtentsBP(ByVal EHandle As Long, ByRef dpMin As Point2d, ByRef dpMax As Point2d)

        gActiveCAD.GetEntityExtents(EHandle, dpMin.X, dpMin.Y, dpMax.X, dpMax.Y)

    End Sub
    ''' <summary>
    ''' dpP0 is only read even though it is declared ByRef. The result is the handle the engine
    ''' returns for that point.
    ''' </summary>
    Friend Function FindEntityBP(ByRef dpP0 As Point2d) As Long

        FindEntityBP = gActiveCAD.FindEntity(dpP0.X, dpP0.Y)

    End Function
    ''' <summary>
    ''' Reads the arc whose handle is in the shared glEHandle0 rather than a parameter, so the
    ''' caller must set glEHandle0 to an arc before calling.
    ''' </summary>
    Friend Sub GetArcDataBP(ByRef ArcCenterPoint As Point2d, ByRef ArcRadius As Double, ByRef ArcStartAngle As Double, ByRef ArcSpanAngle As Double)

        gActiveCAD.GetArcData(glEHandle0, ArcCenterPoint.X, ArcCenterPoint.Y, ArcRadius, ArcStartAngle, ArcSpanAngle)

    End Sub
    Friend Sub GetCurrentZoomBP(ByRef MinWin As Point2d, ByRef MaxWin As Point2d)

        gActiveCAD.GetCurrentZoom(MinWin.X, MinWin.Y, MaxWin.X, MaxWin.Y)

    End Sub
    ''' <summary>
    ''' Index is passed ByRef straight through to the engine, so the engine can change the caller's
    ''' variable.
    ''' </summary>
    Friend Sub GetPointBP(ByVal EHandle As Long, ByRef Index As Integer, ByRef dpP0 As Point2d)

        gActiveCAD.GetPoint(EHandle, Index, dpP0.X, dpP0.Y)

    End Sub
    Friend Sub LocatePt(ByVal EHandle As Long, ByVal StartPt As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)

        gActiveCAD.LocatePointAlongAnEntity(EHandle, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)

    End Sub
    ''' <summary>
    ''' StartPt serves as both the line's first point and the measuring origin, so dDistance is
    ''' measured from StartPt along the line.
    ''' </summary>
    Friend Sub LocatePtLine(ByVal StartPt As Point2d, ByVal EndPoint As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)

        Call CADEngine.NET.CADControl.LocatePointAlongALine(StartPt.X, StartPt.Y, EndPoint.X, EndPoint.Y, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)

    End Sub
    Friend Sub MirrorSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal MakeCopy As Boolean)

        gActiveCAD.MirrorSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, MakeCopy)

    End Sub
    Friend Sub MoveSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        gActiveCAD.MoveSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)

    End Sub
    ''' <summary>
    ''' Treats two points as equal when both the X and the Y difference are under 0.01, which is a
    ''' square tolerance box rather than a radius. For example, (1.005, 2.0) against (1.0, 2.0)
    ''' gives differences of 0.005 and 0 and returns True. A difference of exactly 0.01 on either
    ''' axis returns False because the test is strict. When no match is found, the function returns
    ''' its default of False.
    ''' </summary>
    Friend Function PtIntersect(ByVal PointX As Double, ByVal PointY As Double, ByVal gdpFirstPoint As Point2d) As Boolean
        Dim r1, r2 As Double

        r1 = Math.Abs(PointX - gdpFirstPoint.X)
        r2 = Math.Abs(PointY - gdpFirstPoint.Y)
        If r1 < 0.01 And r2 < 0.01 Then
            PtIntersect = True
        End If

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
    ''' <summary>
    ''' Places the symbol into the front drawing held in gsDrawFrontCAD, regardless of which drawing
    ''' gActiveCAD points at.
    ''' </summary>
    Friend Sub PlaceDrawingSymbolBP(ByVal SymName As String, ByVal dpP0 As Point2d)

        gsDrawFrontCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)

    End Sub
    ''' <summary>
    ''' Back-drawing counterpart of PlaceDrawingSymbolBP, using gsDrawBackCAD.
    ''' </summary>
    Friend Sub PlaceBackDrawingSymbolBP(ByVal SymName As String, ByVal dpP0 As Point2d)

        gsDrawBackCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)

    End Sub

End Module
