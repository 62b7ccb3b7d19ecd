Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Imports System.Math
''' <summary>
''' Thin wrappers that unpack Point2d values into the X/Y arguments the CAD engine expects. Only
''' LocatePtArc and FindArcInt catch exceptions; every other wrapper lets an engine exception reach
''' its caller. Most act on gActiveCAD, so they affect whichever drawing object it refers to at the
''' time of the call.
''' </summary>
Module modFunctionCalls

    'Dynamic Linked CAD API function calls
    'INPUT:  Point to be offset from, Point, distance from start
    'OUTPUT:  Point
    'CHANGES IN Globals:  none
    'called by: various
    Friend Sub LocatePtArc(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal Distance As Double, ByRef ReturnPt As Point2d)
        Try
            ' dpP0 is passed both as the first arc point and as the point to measure from, so
            ' Distance runs along the arc starting at dpP0. On an exception the error is reported
            ' here and no failure flag reaches the caller.
            CADEngine.NET.CADControl.LocatePointAlongAnArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP0.X, dpP0.Y, Distance, ReturnPt.X, ReturnPt.Y)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    'Finds intersection point of any line and 3-point arc
    'INPUT:  Two points defining a line, Three points defining an arc
    'OUTPUT:  Long variable that specifies if an intersection is located, 0 = none, 1 = one, 2 = two
    'CHANGES IN Globals:  none
    'called by: various
    Friend Sub FindArcInt(ByVal LinePt1 As Point2d, ByVal LinePt2 As Point2d, ByVal ArcPt1 As Point2d, ByVal ArcPt2 As Point2d, ByVal ArcPt3 As Point2d, ByRef Int1 As Point2d, ByRef Int2 As Point2d, ByRef iReturnVal As Long)
        'a. Retrieves the intersection point between any line and three-point arc (non-dynamic library call).
        'ReturnVal = 0.  Intersection not found.
        'ReturnVal = 1.  One intersection found.
        'ReturnVal = 2.  Two intersections found.
        'ReturnVal = -1.  Segments are collinear.
        Try
            ' If the call throws, iReturnVal is never assigned and keeps the value the caller
            ' passed in. A caller that starts it at 0 therefore reads a failure as no
            ' intersection.
            iReturnVal = CADEngine.NET.CADControl.ComputeLineArcIntersection(LinePt1.X, LinePt1.Y, LinePt2.X, LinePt2.Y, ArcPt1.X, ArcPt1.Y, ArcPt2.X, ArcPt2.Y, ArcPt3.X, ArcPt3.Y, Int1.X, Int1.Y, Int2.X, Int2.Y)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    '****************CAD Engine calls***********************************************
    '        *****Line segments*****
    'INPUT:  Point0, Point1 of line
    'OUTPUT:  New line entity to the current CAD Engine object
    'CHANGES IN Globals:  Adds line entity
    'called by: various
    Friend Sub AddLineBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        ' Any result from the engine is discarded here, so a failed add goes unnoticed by the
        ' caller.
        gActiveCAD.AddLine(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    '        *****Points*****
    'INPUT:  Point0 of point
    'OUTPUT:  New point entity to the current CAD Engine object
    'CHANGES IN Globals:  Adds point entity
    'called by: various
    Friend Sub AddPointBP(ByVal dpP0 As Point2d)
        gActiveCAD.AddPoint(dpP0.X, dpP0.Y)
    End Sub

    '        *****Arc (Three Point)*****
    'INPUT:  Three points defining arc
    'OUTPUT:  Creates an arc entity in the current CAD Engine object
    'CHANGES IN Globals:  Adds arc entity
    'called by: various
    Friend Sub AddArcBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        gActiveCAD.AddArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    '        *****Circle*****
    'INPUT:  Two points defining circle
    'OUTPUT:  creates an circle entity in the current cadengine object
    'CHANGES IN Globals:  Adds circle entity
    'called by: various
    Friend Sub AddCircleBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        gActiveCAD.AddCircle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    '        *****Parabolic Arc*****
    'INPUT:  Three points defining bounding rectangle
    'OUTPUT:  Creates an parabola entity in the current cadengine object
    'CHANGES IN Globals:  Adds arc entity
    'called by: various
    Friend Sub AddParabolaBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        gActiveCAD.AddParabola(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    '        *****Symbol Wrapper calls*****
    '        SYMBOLS
    'INPUT:  CenterPoint of symbol to be placed
    'OUTPUT:  Creates an Sym entity in the current cadengine object and a symbol reference entity
    'CHANGES IN Globals:  Adds Symbol Reference point and the placed symbol
    'called by: bpSym
    Friend Sub AddSymbolBP(ByVal SymName As String, ByVal CenterPoint As Point2d)
        '************PLACE DRAWING************************************************
        '****Places the symbol into the locally held object for later import
        gActiveCAD.AddSymbol(SymName, CenterPoint.X, CenterPoint.Y)
    End Sub

    '        TEXT
    'INPUT:  Location to place text
    'OUTPUT:  Adds a text entity to the cadengine object
    'CHANGES IN Globals:  Adds Text entity
    'called by: DrawText
    Friend Sub AddTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        Dim ReturnVal As Boolean
        Dim EHandle As Long
        ' Each later step runs only if the one before returned True. If Last or SetCurrentEntity
        ' fails, the text stays in the drawing without the text color, and no error is raised in
        ' either case.
        ReturnVal = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
        If ReturnVal Then
            ' The handle is read straight after AddText, before anything else is added, so that it
            ' can refer to the new text.
            ReturnVal = gActiveCAD.Last(EHandle)
            If ReturnVal Then
                ReturnVal = gActiveCAD.SetCurrentEntity(EHandle)
                If ReturnVal Then
                    ' The color comes from the shared udtText settings, so all text added here
                    ' takes the current global text color.
                    gActiveCAD.SetColor(EHandle, udtText.TextColor)
                End If
            End If
        End If
    End Sub

    'Draws line of design text without placing a reference point in the PDS file
    'INPUT:  Location to start text, String of text
    'OUTPUT:  Adds a text entity to the cadengine object
    'CHANGES IN Globals:  Adds Text entity
    'called by: DrawDesignText
    Friend Sub AddDesignTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        ' Unlike AddTextBP, the result of AddText is ignored and no color is set, so design text
        ' keeps the engine's default color.
        gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
    End Sub

    '****************Editing Commands***********************************************
    'INPUT:  Objects to be aligned
    'OUTPUT:  Selected objects maintain original size, are aligned vertically and remain "Selected"
    'CHANGES IN Globals:  Selected objects are aligned.
    'called by: basEditing
    Friend Sub AlignSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)
        '****Aligns objects selected in gEContent
        gActiveCAD.AlignSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y)
    End Sub

    'INPUT:  EHandle of object, two Points on path
    'OUTPUT:  Selected object is split apart and no area is maintained between the entities
    'CHANGES IN Globals:
    'called by: SplitDrape
    Friend Function BreakEntityBP(ByVal EHandle As Long, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Boolean
        ' The engine's Boolean is returned unchanged, so a failed break reaches the caller as
        ' False.
        BreakEntityBP = gActiveCAD.BreakEntity(EHandle, dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Function

    'INPUT:  Currently selected objects, two points defining vector
    'OUTPUT:  Selected objects are cloned, original entity remains visible and analogous clone is placed.
    '        New entities contain same properties as originals.
    'CHANGES IN Globals:  New objects are created, and placed in their respective Locations
    'called by: General copy, originally developed for gridline copy in measure routines
    Friend Sub CopySelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal NumCopies As Integer)
        '****Copies selected objects from gLstSelCAD.Pts(0) to .Pts(1) using the array:
        gActiveCAD.CopySelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, NumCopies)
    End Sub

    'INPUT: Objects to be duplicated, vector, scale factor, rotation angle
    'OUTPUT:  Copies the entity and applies translation, scale and rotation transforms.
    '        New entity contains color and properties as original
    'CHANGES IN Globals:  A clone of original entity is placed in locally held CadEngine object.
    'is called by:  various
    Friend Sub DuplicateWithTransformBP(ByVal EHandle As Long, ByVal dpTrans As Point2d, ByVal dpScale As Point2d,
                                        ByVal Rotation As Double)
        gActiveCAD.DuplicateEntityWithTransform(EHandle, dpTrans.X, dpTrans.Y, dpScale.X, dpScale.Y, Rotation)
    End Sub

    'INPUT:  Selected object, Point to contain extents
    'OUTPUT:  Extents of individual entity (generally bounding reactangle to entity)
    'CHANGES IN Globals:
    'called by:  various
    Friend Sub GetEntityExtentsBP(ByVal EHandle As Long, ByRef dpMin As Point2d, ByRef dpMax As Point2d)
        gActiveCAD.GetEntityExtents(EHandle, dpMin.X, dpMin.Y, dpMax.X, dpMax.Y)
    End Sub

    'INPUT:  Point for object search
    'OUTPUT:  Returns EHandle of the first proximate entity encountered in the search or -1 if not found
    'CHANGES IN Globals:  None
    'called by: various
    Friend Function FindEntityBP(ByRef dpP0 As Point2d) As Long
        '****Looks for object proximate to CurrPt and returns the first entity found (glEHandle0)
        FindEntityBP = gActiveCAD.FindEntity(dpP0.X, dpP0.Y)
    End Function

    'INPUT:  an arc entity (glEHandle0)
    'OUTPUT:  radius, center, Start angle, and angle spanned (clockwise negative, ccw positive) of arc
    '********NOTE Start Angle and Span Angle are in degrees
    'CHANGES IN Globals:  gActiveCAD, none
    'called by: I_CircularRadial
    Friend Sub GetArcDataBP(ByRef ArcCenterPoint As Point2d, ByRef ArcRadius As Double, ByRef ArcStartAngle As Double, ByRef ArcSpanAngle As Double)
        '****Retrieves information about the selected arc
        gActiveCAD.GetArcData(glEHandle0, ArcCenterPoint.X, ArcCenterPoint.Y, ArcRadius, ArcStartAngle, ArcSpanAngle)
    End Sub

    'INPUT:  Point to contain the first and second corner points of current zoom window
    'OUTPUT:  The first and second corners of the current zoom window are loaded into these points.  Changes do not affect the zoom window.
    'CHANGES IN Globals:
    'called by:
    Friend Sub GetCurrentZoomBP(ByRef MinWin As Point2d, ByRef MaxWin As Point2d)
        gActiveCAD.GetCurrentZoom(MinWin.X, MinWin.Y, MaxWin.X, MaxWin.Y)
    End Sub

    'INPUT:  Selected object, Index of point in entity, Point where point data is located
    'OUTPUT:  x and y coords of point index from selected entity
    'CHANGES IN Globals:  gActiveCAD
    'called by: various
    Friend Sub GetPointBP(ByVal EHandle As Long, ByRef Index As Integer, ByRef dpP0 As Point2d)
        gActiveCAD.GetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    'INPUT:  Selected object, Distance
    'OUTPUT:  Located point with distance from given start point
    'CHANGES IN Globals:  gActiveCAD
    'called by:
    Friend Sub LocatePt(ByVal EHandle As Long, ByVal StartPt As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        ' The distance is measured from StartPt along the entity that EHandle identifies.
        gActiveCAD.LocatePointAlongAnEntity(EHandle, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
    End Sub

    'INPUT:  Selected line, Distance
    'OUTPUT:  Located point with distance from given start point
    'CHANGES IN Globals:  gActiveCAD
    'called by:
    Friend Sub LocatePtLine(ByVal StartPt As Point2d, ByVal EndPoint As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)

        ' StartPt is passed twice, as the start of the line and as the point to measure from, so
        ' dDistance runs from StartPt toward EndPoint. There is no Try here, unlike LocatePtArc.
        CADEngine.NET.CADControl.LocatePointAlongALine(StartPt.X, StartPt.Y, EndPoint.X, EndPoint.Y, StartPt.X, StartPt.Y,
                                                       dDistance, dpReturn.X, dpReturn.Y)
    End Sub

    'INPUT:  Objects to be mirrored, Two points defining vector, boolean to place a copy
    'OUTPUT:  Selected objects are mirrored across the line defined by the vector, remain "Selected"
    'CHANGES IN Globals:  New objects are created, and placed in their respective positions
    'called by: general measure and draw functions
    Friend Sub MirrorSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal MakeCopy As Boolean)
        gActiveCAD.MirrorSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, MakeCopy)
    End Sub

    'INPUT:  Selected objects, Two point defining a vector
    'OUTPUT:  Selected eContents are translated the amount defined in the vector and stay "selected"
    'CHANGES IN Globals:  Selected objects are moved in their locally held objects
    'called by: various
    Friend Sub MoveSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        gActiveCAD.MoveSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    'INPUT:  CurrPt and StartPoint
    'OUTPUT:  returns a boolean if currPt is within close proximity to StartPoint
    'CHANGES IN Globals:
    'called by: I_CommandInput
    Friend Function PtIntersect(ByVal PointX As Double, ByVal PointY As Double,
                            ByVal gdpFirstPoint As Point2d) As Boolean
        Dim XDiff As Double, YDiff As Double

        ' The result is False unless the point falls inside the tolerance box below.
        PtIntersect = False
        XDiff = Abs(PointX - gdpFirstPoint.X)
        YDiff = Abs(PointY - gdpFirstPoint.Y)

        ' The tolerance is a square box of 0.01 drawing units on each axis, not a radius, and both
        ' tests are strict. For example, (1.005, 2.009) against (1, 2) matches, but (1.01, 2) does
        ' not, because its X difference is not below 0.01. Both comparisons are always evaluated
        ' because And does not short-circuit.
        If XDiff < 0.01 And YDiff < 0.01 Then
            PtIntersect = True
        End If
    End Function

    'INPUT:  Objects to be rotated, Rotation point and rotation angle
    'OUTPUT:  Selected objects are rotated about the point designated by the rotation angle, remain "Selected"
    'CHANGES IN Globals:  New objects are created that are rotated about the given point from their original orientation
    '        and are placed in their respective positions
    'called by:  frmStretch
    Friend Sub RotateSelectedBP(ByVal dpP0 As Point2d, ByVal Rotation As Double)
        gActiveCAD.RotateSelected(dpP0.X, dpP0.Y, Rotation)
    End Sub

    'INPUT:  contents to operate on, Two point defining Center point and scale point
    'OUTPUT:  Stretches selected eContents and changes size of it
    'CHANGES IN Globals:  Objects are stretched and scaled in their locally held objects.
    'called by: I_TwoPtScale
    Friend Sub ScaleSelectedBP(ByVal RefPoint As Point2d, ByVal ScalePoint As Point2d)
        gActiveCAD.ScaleSelected(RefPoint.X, RefPoint.Y, ScalePoint.X, ScalePoint.Y)
    End Sub

    'INPUT:  Two defined by user to make window
    'OUTPUT:  All objects wholly within and partially overlapping the window are selected.
    'CHANGES IN Globals:  Various entities are "selected"
    'called by: bpSelTech
    Friend Sub SelectWindowBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        '   Selects entities
        gActiveCAD.SelectWindow(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    'INPUT:  Two defined by user to make window
    'OUTPUT:  All objects wholly within and partially overlapping the window are selected.
    'CHANGES IN Globals:  Various entities are "selected"
    'called by: bpSelTech
    Friend Sub SelectCrossingBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        '   Selects entities
        gActiveCAD.SelectCrossing(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    'INPUT:  Point to adjust selection
    'OUTPUT:  Entity proximate to point is selected
    'CHANGES IN Globals:  Entity proximate to point is "selected"
    'called by:  bpSelTech
    Friend Sub SelectObjectBP(ByVal dpP0 As Point2d)
        gActiveCAD.SelectObject(dpP0.X, dpP0.Y)
    End Sub

    'INPUT:  selected object, index, PointToSet
    'OUTPUT:  sets selected point at index to user-specified coordinate
    'CHANGES IN Globals:  Entities are adjusted
    'called by: I_CoordInput
    Friend Sub SetPointBP(ByVal EHandle As Long, ByVal Index As Integer, ByVal dpP0 As Point2d)
        gActiveCAD.SetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    'INPUT:  Selected symbol entity, dpScale
    'OUTPUT:  FALSE - No symbol entity found
    'CHANGES IN Globals:  Scale point in Symbol Reference entity is set
    'called by: bpSym.dpScaleSym
    Friend Sub SetSymbolScaleBP(ByVal EHandle As Long, ByVal dpScale As Point2d)
        gActiveCAD.SetSymScale(EHandle, dpScale.X, dpScale.Y)
    End Sub

    '    '    '    *****Translate Symbol Functions*****
    'INPUT:  Name of symbol file, Location to place Symbol
    'OUTPUT:  places symbol entity
    'CHANGES IN Globals:
    'called by:  bpSym
    Friend Sub SymbolPlaceBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        gActiveCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
    End Sub


    'INPUT:  Symbol name and center point
    'OUTPUT:  Copies symbol into selected entity in DrawFrontCAD object
    'CHANGES IN Globals:  Symbol is lifted from the global symbol object to DrawFrontCAD object
    'called by:  Various
    Friend Sub PlaceDrawingSymbolBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        ' The symbol is placed only when the front drawing object already knows the name. An
        ' unknown name is skipped silently, and gActiveCAD is not touched.
        If gsDrawFrontCAD.FoundSymbolName(SymName) Then
            gsDrawFrontCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
        End If
    End Sub

    'INPUT:  Symbol name and center point
    'OUTPUT:  Copies symbol into selected entity in DrawBackCAD object
    'CHANGES IN Globals:  Symbol is lifted from the global symbol object to DrawBackCAD object
    'called by:  Various
    Friend Sub PlaceBackDrawingSymbolBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        ' The same rule applies to the back drawing object: an unknown name places nothing.
        If gsDrawBackCAD.FoundSymbolName(SymName) Then
            gsDrawBackCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
        End If
    End Sub

End Module
