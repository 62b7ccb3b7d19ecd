''' <summary>
''' Thin wrappers over the CAD engine: each takes Point2d values, splits them into separate X and Y
''' doubles and forwards them either to the shared gActiveCAD control or to static
''' CADEngine.NET.CADControl geometry routines. Outputs come back through ByRef Point2d parameters
''' whose X and Y fields are handed to the engine, so whatever the engine writes into those fields
''' reaches the caller. Most wrappers keep the engine's status only in a local, so callers cannot
''' see a failure; BreakEntityBP and FindEntityBP return the engine's value, and FindArcInt passes
''' it out ByRef. gActiveCAD must be assigned before any instance wrapper runs. Only LocatePtArc and
''' FindArcInt catch exceptions, reporting them through GeneralError.
''' </summary>
Module modFunctionCalls
#Region "modFunctionCalls"
    ''' <summary>
    ''' dpP0 is passed twice, once as the first of the three arc points and again as the point the
    ''' distance is measured from, so the located point is always Distance along the arc from dpP0.
    ''' The engine's return code is dropped, and on an exception ReturnPt keeps whatever the caller
    ''' passed in.
    ''' </summary>
    Friend Sub LocatePtArc(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal Distance As Double, ByRef ReturnPt As Point2d)
        Dim lngRet As Long
        'locate point along an arc routine
        Try
            lngRet = CADEngine.NET.CADControl.LocatePointAlongAnArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP0.X, dpP0.Y, Distance, ReturnPt.X, ReturnPt.Y)
        Catch ex As Exception
            Dim CurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(CurrentProcedure, ex)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' iReturnVal receives the engine's return code directly; if the call throws, the error is
    ''' reported and iReturnVal, Int1 and Int2 keep the values the caller passed in.
    ''' </summary>
    Friend Sub FindArcInt(ByVal LinePt1 As Point2d, ByVal LinePt2 As Point2d, ByVal ArcPt1 As Point2d, ByVal ArcPt2 As Point2d, ByVal ArcPt3 As Point2d, ByRef Int1 As Point2d, ByRef Int2 As Point2d, ByRef iReturnVal As Long)
        Try
            iReturnVal = CADEngine.NET.CADControl.ComputeLineArcIntersection(LinePt1.X, LinePt1.Y, LinePt2.X, LinePt2.Y, ArcPt1.X, ArcPt1.Y, ArcPt2.X, ArcPt2.Y, ArcPt3.X, ArcPt3.Y, Int1.X, Int1.Y, Int2.X, Int2.Y)
        Catch ex As Exception
            Dim CurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(CurrentProcedure, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Like the other Add wrappers below, the Boolean from the engine is kept only in a local, so a
    ''' failed add is silent to the caller.
    ''' </summary>
    Friend Sub AddLineBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.AddLine(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub
    Friend Sub AddPointBP(ByVal dpP0 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.AddPoint(dpP0.X, dpP0.Y)
    End Sub
    Friend Sub AddArcBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.AddArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub
    Friend Sub AddCircleBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.AddCircle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub
    Friend Sub AddParabolaBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.AddParabola(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub
    Friend Sub AddSymbolBP(ByVal SymName As String, ByVal CenterPoint As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.AddSymbol(SymName, CenterPoint.X, CenterPoint.Y)
    End Sub
    ''' <summary>
    ''' Adds the text, then gets the handle of the last entity from gActiveCAD.Last, makes it
    ''' current and colors it with udtText.TextColor. Each step runs only if the one before returned
    ''' True, so any failed step leaves the text without udtText.TextColor applied.
    ''' </summary>
    Friend Sub AddTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        Dim bRet As Boolean
        Dim lRet As Long
        bRet = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
        If bRet Then
            bRet = gActiveCAD.Last(lRet)
            If bRet Then
                bRet = gActiveCAD.SetCurrentEntity(lRet)
                If bRet Then
                    gActiveCAD.SetColor(lRet, udtText.TextColor)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same add as AddTextBP but without the Last, SetCurrentEntity and SetColor follow-up, so
    ''' udtText.TextColor is not applied.
    ''' </summary>
    Friend Sub AddDesignTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        Dim bRet As Boolean
        bRet = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
    End Sub
    Friend Sub AlignSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.AlignSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y)
    End Sub
    ''' <summary>
    ''' Unlike the neighbouring subs, returns the engine's Boolean so the caller can react when the
    ''' break fails.
    ''' </summary>
    Friend Function BreakEntityBP(ByVal EHandle As Long, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Boolean
        BreakEntityBP = gActiveCAD.BreakEntity(EHandle, dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Function
    Friend Sub CopySelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal NumCopies As Integer)
        Dim bRet As Boolean
        bRet = gActiveCAD.CopySelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, NumCopies)
    End Sub
    Friend Sub DuplicateWithTransformBP(ByVal EHandle As Long, ByVal dpTrans As Point2d, ByVal dpScale As Point2d, ByVal Rotation As Double)
        Dim lRet As Long
        lRet = gActiveCAD.DuplicateEntityWithTransform(EHandle, dpTrans.X, dpTrans.Y, dpScale.X, dpScale.Y, Rotation)
    End Sub
    Friend Sub GetEntityExtentsBP(ByVal EHandle As Long, ByRef dpMin As Point2d, ByRef dpMax As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.GetEntityExtents(EHandle, dpMin.X, dpMin.Y, dpMax.X, dpMax.Y)
    End Sub
    ''' <summary>
    ''' Returns the engine's Long result unchanged; only the X and Y of dpP0 are passed on.
    ''' </summary>
    Friend Function FindEntityBP(ByRef dpP0 As Point2d) As Long
        FindEntityBP = gActiveCAD.FindEntity(dpP0.X, dpP0.Y)
    End Function
    ''' <summary>
    ''' Reads the arc whose handle is in the global glEHandle0, not one passed in, so glEHandle0
    ''' must already hold an arc before this is called; all four arguments are outputs.
    ''' </summary>
    Friend Sub GetArcDataBP(ByRef ArcCenterPoint As Point2d, ByRef ArcRadius As Double, ByRef ArcStartAngle As Double, ByRef ArcSpanAngle As Double)
        Dim bRet As Boolean
        bRet = gActiveCAD.GetArcData(glEHandle0, ArcCenterPoint.X, ArcCenterPoint.Y, ArcRadius, ArcStartAngle, ArcSpanAngle)
    End Sub
    Friend Sub GetCurrentZoomBP(ByRef MinWin As Point2d, ByRef MaxWin As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.GetCurrentZoom(MinWin.X, MinWin.Y, MaxWin.X, MaxWin.Y)
    End Sub
    Friend Sub GetPointBP(ByVal EHandle As Long, ByRef Index As Integer, ByRef dpP0 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.GetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub
    ''' <summary>
    ''' Unlike LocatePtLine and LocatePtArc, which hand the engine raw points, this asks gActiveCAD
    ''' to walk an existing entity by its handle.
    ''' </summary>
    Friend Sub LocatePt(ByVal EHandle As Long, ByVal StartPt As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.LocatePointAlongAnEntity(EHandle, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
    End Sub
    ''' <summary>
    ''' StartPt serves both as the line's first end and as the point measurement starts from, so
    ''' dDistance is counted from StartPt. There is no Try here, so engine exceptions propagate to
    ''' the caller.
    ''' </summary>
    Friend Sub LocatePtLine(ByVal StartPt As Point2d, ByVal EndPoint As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        Dim lngRet As Long
        'locate a point along a line after selecting the line
        lngRet = CADEngine.NET.CADControl.LocatePointAlongALine(StartPt.X, StartPt.Y, EndPoint.X, EndPoint.Y, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
    End Sub
    Friend Sub MirrorSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal MakeCopy As Boolean)
        Dim bRet As Boolean
        bRet = gActiveCAD.MirrorSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, MakeCopy)
    End Sub
    Friend Sub MoveSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.MoveSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub
    ''' <summary>
    ''' True when the point lies within 0.01 of gdpFirstPoint on each axis separately, a square box
    ''' rather than a circular distance. For example (1.005, 2.0) against (1.0, 2.009) gives deltas
    ''' 0.005 and 0.009, both below 0.01, so True; a delta of exactly 0.01 fails the strict &lt;
    ''' test.
    ''' </summary>
    Friend Function PtIntersect(ByVal PointX As Double, ByVal PointY As Double, ByVal gdpFirstPoint As Point2d) As Boolean
        Dim DeltaX As Double
        Dim DeltaY As Double
        Const TOLLERANCE_VALUE = 0.01
        PtIntersect = False
        DeltaX = Math.Abs(PointX - gdpFirstPoint.X)
        DeltaY = Math.Abs(PointY - gdpFirstPoint.Y)
        If DeltaX < TOLLERANCE_VALUE And DeltaY < TOLLERANCE_VALUE Then
            PtIntersect = True
            Exit Function
        End If
    End Function
    Friend Sub RotateSelectedBP(ByVal dpP0 As Point2d, ByVal Rotation As Double)
        Dim bRet As Boolean
        bRet = gActiveCAD.RotateSelected(dpP0.X, dpP0.Y, Rotation)
    End Sub
    Friend Sub ScaleSelectedBP(ByVal RefPoint As Point2d, ByVal ScalePoint As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.ScaleSelected(RefPoint.X, RefPoint.Y, ScalePoint.X, ScalePoint.Y)
    End Sub
    Friend Sub SelectWindowBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.SelectWindow(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub
    Friend Sub SelectCrossingBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.SelectCrossing(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub
    Friend Sub SelectObjectBP(ByVal dpP0 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.SelectObject(dpP0.X, dpP0.Y)
    End Sub
    Friend Sub SetPointBP(ByVal EHandle As Long, ByVal Index As Integer, ByVal dpP0 As Point2d)
        Dim bRet As Boolean
        bRet = gActiveCAD.SetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub
    Friend Sub SetSymbolScaleBP(ByVal EHandle As Long, ByVal dpScale As Point2d)
        Dim bRet As Boolean

        bRet = gActiveCAD.SetSymScale(EHandle, dpScale.X, dpScale.Y)
    End Sub
    Friend Sub SymbolPlaceBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        Dim bRet As Boolean

        bRet = gActiveCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
    End Sub
#End Region
End Module
