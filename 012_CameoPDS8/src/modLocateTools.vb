' Places points along lines and arcs in the active drawing, or splits a selected line or arc into
' equal pieces. LocatePointTool is the entry point for point placement. It measures a distance
' from gdpP0 along glEHandle0, or along the chain in gTempEHandles through
' LocatePointOnMultipleObjects. Its mode 1 reuses the distance as a point count for
' LocateMultiplePoints. The routines share the globals gActiveCAD, gdpP0, glEHandle0 and
' gTempEHandles. Each tool finishes by clearing the selection, redrawing, saving glCurrUserTool
' into glPrevUserTool, zeroing it and blanking lblCmd.
Option Strict Off
Option Explicit On

Module modLocateTools

    '****************************************************************************************************
    'Procedure  :   LocatePointTool
    'Purpose    :   Locates a point past dDistance
    'Inputs     :   iLocatePointType  - 0 = single point locate    1 = multiple point locate
    '               dDistance         - how far to locate the point
    'Outputs    :   Creates Points which are stored in the Bit Point database
    'Tested     :   Yes
    Friend Sub LocatePointTool(dDistance As Double, iLocatePointType As Integer)
        Dim udtReturnPoint As Point2d
        Try

            Dim iNumPoints As Integer, iCount As Integer

            gdpP0.X = gdpP0.X : gdpP0.Y = gdpP0.Y  'checked for ortho

            ' Mode 0 places one point at dDistance; mode 1 treats dDistance as a count of points
            ' to spread evenly over glEHandle0.
            Select Case iLocatePointType

                Case 0

                    ' One entity is measured directly from gdpP0; several are walked as a chain.
                    ' With a count of zero nothing is located and no point is added.
                    iCount = GetSortedEntityCounter()

                    If iCount = 1 Then
                        LocatePt(glEHandle0, gdpP0, dDistance, udtReturnPoint)
                    ElseIf iCount > 1 Then
                        LocatePointOnMultipleObjects(iCount, dDistance, udtReturnPoint)
                    End If
                    If iCount > 0 Then AddPointBP(udtReturnPoint)
                    gActiveCAD.DeSelectAll()

                Case 1

                    ' CInt rounds to the nearest integer, with halves going to even, so 2.5 gives
                    ' 2 points and 3.5 gives 4.
                    iNumPoints = CInt(dDistance)
                    LocateMultiplePoints(iNumPoints)

            End Select

            Dim bRet As Boolean = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            ' The previous tool is only overwritten when a tool is actually active, so a repeated
            ' reset keeps the earlier value.
            If glCurrUserTool <> 0 Then glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim currentMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub

    Friend Sub LocateMultiplePoints(iNumPoints As Integer)

        Dim dpP0 As Point2d
        Dim dpP1 As Point2d

        Dim dDist As Double
        Dim dArcLength As Double, dSubSegLength As Double
        Dim i As Integer
        Dim bRet As Boolean

        Dim dpReturn As Point2d
        Dim dpPc As Point2d
        Dim dRadius As Double
        Dim dStartAngle As Double
        Dim dSweepAngle As Double
        Dim dpArcReturn As Point2d
        Dim dpP2 As Point2d
        Dim dpPm As Point2d

        Try

            Dim dSubSegAngle As Double
            Dim lEHandleNew As Long
            Dim kind As Long

            iNumPoints = iNumPoints + 1

            'decide if lines or arc to locate pts on
            kind = gActiveCAD.GetKind(glEHandle0)

            ' Kind 1 is handled as a line and kind 8 as an arc; any other kind adds no points.
            If kind = 1 Then 'line

                GetPointBP(glEHandle0, 0, dpP0) : GetPointBP(glEHandle0, 1, dpP1)

                dDist = LINELENGTH(dpP0, dpP1)
                dSubSegLength = dDist / iNumPoints
                dpReturn = dpP0

                ' The loop adds iNumPoints-1 points (the original count), stepping cumulatively
                ' from dpP0 by the spacing times the unit direction. Neither end of the line gets
                ' a point.
                For i = 1 To iNumPoints - 1
                    dpReturn.X = dpReturn.X + dSubSegLength / dDist * (dpP1.X - dpP0.X)
                    dpReturn.Y = dpReturn.Y + dSubSegLength / dDist * (dpP1.Y - dpP0.Y)
                    AddPointBP(dpReturn)
                    lEHandleNew = gActiveCAD.GetLastHandle()
                Next

            ElseIf kind = 8 Then 'arc

                ' The arc's centre, radius, start angle and sweep come from GetArcDataBP rather
                ' than from glEHandle0. The sweep is divided into equal angular steps, and
                ' dSubSegAngle is half of one step.
                GetArcDataBP(dpPc, dRadius, dStartAngle, dSweepAngle)

                dArcLength = dSweepAngle / iNumPoints
                dSubSegAngle = dArcLength / 2

                ' Unlike the line branch, this loop runs iNumPoints times, so its final step
                ' reaches the end of the sweep and adds a point there as well.
                For i = 1 To iNumPoints

                    ' Only the first pass computes the start point from the start angle; later
                    ' passes continue from the previous result.
                    If i = 1 Then
                        dpP2.X = dpPc.X + dRadius * Math.Cos(dStartAngle)
                        dpP2.Y = dpPc.Y + dRadius * Math.Sin(dStartAngle)
                    End If

                    LinePt(dpPc, dpP2, dRadius, dArcLength, dpArcReturn)
                    LinePt(dpPc, dpP2, dRadius, dSubSegAngle, dpPm)
                    AddPointBP(dpArcReturn)

                    ' Each step starts from the point just placed, so the angular offsets
                    ' accumulate around the arc.
                    dpP2 = dpArcReturn

                Next

                ' The most recently added entity, which is the point placed at the sweep's end, is
                ' made current, marked erased and redrawn.
                lEHandleNew = gActiveCAD.GetLastHandle()
                bRet = gActiveCAD.SetCurrentEntity(lEHandleNew)
                gActiveCAD.SetErased(lEHandleNew, True)
                gActiveCAD.Draw(lEHandleNew)

            End If

            bRet = gActiveCAD.DeSelectAll()

            gActiveCAD.RedrawTool()
            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim currentMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the first selected line or arc with iNumPoints consecutive pieces of equal length.
    ''' </summary>
    Friend Sub SegmentObjects(iNumPoints As Integer)

        Dim dpP0 As Point2d
        Dim dpP1 As Point2d
        Dim dpP2 As Point2d
        Dim lEHandle As Long = -1

        Try

            Dim i As Integer
            Dim dDist As Double
            Dim dSubSegLength As Double
            Dim bRet As Boolean
            Dim kind As Long
            Dim dArcLength As Double
            Dim dpLine() As Point2d
            Dim dpArc() As Point2d

            ' ReDim gives upper bound iNumPoints+1; only indices 0 to iNumPoints are filled and
            ' used.
            ReDim dpLine(iNumPoints + 1)
            ReDim dpArc(iNumPoints + 1)

            bRet = gActiveCAD.FirstSelected(lEHandle)
            kind = gActiveCAD.GetKind(lEHandle)

            If kind = 1 Then 'line

                GetPointBP(lEHandle, 0, dpP0)
                GetPointBP(lEHandle, 1, dpP1)

                ' The original entity is erased before its pieces are added.
                bRet = gActiveCAD.SetErased(lEHandle, True)

                dDist = LINELENGTH(dpP0, dpP1)
                dSubSegLength = dDist / iNumPoints

                dpLine(0).X = dpP0.X
                dpLine(0).Y = dpP0.Y

                ' Both ends are copied exactly from the original, so the first and last pieces
                ' meet its endpoints without measurement drift.
                dpLine(iNumPoints).X = dpP1.X
                dpLine(iNumPoints).Y = dpP1.Y

                dArcLength = dSubSegLength

                ' Interior break points lie at k times the spacing from dpP0. For example, a
                ' length of 9 with 3 pieces gives breaks at 3 and 6.
                For i = 1 To iNumPoints - 1

                    LocatePt(lEHandle, dpP0, dArcLength, dpLine(i))
                    dArcLength = dArcLength + dSubSegLength

                Next

                For i = 0 To iNumPoints - 1

                    ' Piece i joins break point i to break point i+1, so there are iNumPoints
                    ' segments.
                    gActiveCAD.AddLine(dpLine(i).X, dpLine(i).Y, dpLine(i + 1).X, dpLine(i + 1).Y)

                Next

            ElseIf kind = 8 Then 'arc

                ' Point indices 0, 1 and 2 are read as start, middle and end, matching the order
                ' LENGTHOFARC receives them.
                GetPointBP(lEHandle, 0, dpP0)
                GetPointBP(lEHandle, 1, dpP1)
                GetPointBP(lEHandle, 2, dpP2)

                bRet = gActiveCAD.SetErased(lEHandle, True)

                dDist = LENGTHOFARC(dpP0, dpP1, dpP2)
                dSubSegLength = dDist / iNumPoints

                dpLine(0).X = dpP0.X
                dpLine(0).Y = dpP0.Y

                dpLine(iNumPoints).X = dpP2.X
                dpLine(iNumPoints).Y = dpP2.Y

                ' dpArc(k) is a through-point 0.125 short of break k, used as the middle point of
                ' each three-point arc. For the last piece it is located from the arc's end
                ' instead.
                LocatePt(lEHandle, dpP2, 0.125, dpArc(iNumPoints))
                dArcLength = dSubSegLength

                For i = 1 To iNumPoints - 1

                    LocatePt(lEHandle, dpP0, dArcLength, dpLine(i))
                    LocatePt(lEHandle, dpP0, dArcLength - 0.125, dpArc(i))
                    dArcLength = dArcLength + dSubSegLength

                Next

                For i = 0 To iNumPoints - 1

                    ' Each arc runs from break i, through dpArc(i+1), to break i+1.
                    gActiveCAD.AddArc(dpLine(i).X, dpLine(i).Y, dpArc(i + 1).X, dpArc(i + 1).Y, dpLine(i + 1).X, dpLine(i + 1).Y)

                Next

            End If

            bRet = gActiveCAD.DeSelectAll()

            gActiveCAD.RedrawTool()

            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim currentMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Walks the chain in gTempEHandles starting from whichever end touches gdpP0. It subtracts
    ''' whole entity lengths while the remaining distance exceeds them, then locates the leftover
    ''' distance on the entity where it stops, measured from that entity's near end.
    ''' </summary>
    Friend Sub LocatePointOnMultipleObjects(iCount As Integer, dDistance As Double, ByRef dpReturn As Point2d)

        Dim dpP0 As Point2d
        Dim kind As Long
        Dim dpT0 As Point2d
        Dim dpT1 As Point2d
        Dim dpT2 As Point2d
        Dim i As Integer
        Dim dDist As Double
        Dim dDistRemaining As Double
        Dim dTempDistRemaining As Double
        Dim iFirstEHandle As Integer

        dDistRemaining = dDistance
        dpP0.X = gdpP0.X : dpP0.Y = gdpP0.Y

        Try

            ' For an arc, index 2 (the end) goes into dpT1 and index 1 (the middle) into dpT2, so
            ' dpT0 and dpT1 are the two ends for both kinds.
            kind = gActiveCAD.GetKind(gTempEHandles(0))

            If kind = 1 Then 'line

                GetPointBP(gTempEHandles(0), 0, dpT0) : GetPointBP(gTempEHandles(0), 1, dpT1)

            ElseIf kind = 8 Then 'arc

                GetPointBP(gTempEHandles(0), 0, dpT0) : GetPointBP(gTempEHandles(0), 1, dpT2) : GetPointBP(gTempEHandles(0), 2, dpT1)

            End If

            ' Coordinates are compared rounded to 3 decimals to tolerate float noise. 1 walks
            ' forward from index 0 and 2 walks backward from the last entity. If neither end
            ' touches, iFirstEHandle stays 0, no loop runs, and the full distance is located on
            ' gTempEHandles(0) from gdpP0.
            If Math.Round(dpT0.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpT0.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                iFirstEHandle = 1
            ElseIf Math.Round(dpT1.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpT1.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                iFirstEHandle = 1
            Else

                kind = gActiveCAD.GetKind(gTempEHandles(iCount - 1))

                If kind = 1 Then 'line

                    GetPointBP(gTempEHandles(iCount - 1), 0, dpT0)
                    GetPointBP(gTempEHandles(iCount - 1), 1, dpT1)

                ElseIf kind = 8 Then 'arc

                    GetPointBP(gTempEHandles(iCount - 1), 0, dpT0)
                    GetPointBP(gTempEHandles(iCount - 1), 1, dpT2)
                    GetPointBP(gTempEHandles(iCount - 1), 2, dpT1)

                End If

                If Math.Round(dpT0.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpT0.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                    iFirstEHandle = 2
                ElseIf Math.Round(dpT1.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpT1.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                    iFirstEHandle = 2
                End If

            End If

            Select Case iFirstEHandle

                Case 1

                    For i = 0 To iCount - 1

                        kind = gActiveCAD.GetKind(gTempEHandles(i))

                        If kind = 1 Then 'line

                            GetPointBP(gTempEHandles(i), 0, dpT0)
                            GetPointBP(gTempEHandles(i), 1, dpT1)
                            dDist = LINELENGTH(dpT0, dpT1)

                        ElseIf kind = 8 Then 'arc

                            GetPointBP(gTempEHandles(i), 0, dpT0)
                            GetPointBP(gTempEHandles(i), 2, dpT1)
                            GetPointBP(gTempEHandles(i), 1, dpT2)
                            dDist = LENGTHOFARC(dpT0, dpT2, dpT1)

                        End If

                        dTempDistRemaining = dDist

                        ' The entity is skipped only when the remaining distance is strictly
                        ' larger than its length. Example: lengths 5 then 4 and a distance of 7
                        ' leave 2 after the first entity, so the point lands 2 along the second.
                        If dDistRemaining > dTempDistRemaining Then

                            ' The new start is whichever end of this entity is not the current
                            ' start, which keeps the walk moving along the chain.
                            If Math.Round(dpT0.X, 3) = Math.Round(dpP0.X, 3) And Math.Round(dpT0.Y, 3) = Math.Round(dpP0.Y, 3) Then
                                dpP0.X = dpT1.X : dpP0.Y = dpT1.Y
                            Else
                                dpP0.X = dpT0.X : dpP0.Y = dpT0.Y
                            End If

                            dDistRemaining = dDistRemaining - dDist

                        Else
                            Exit For
                        End If
                    Next

                Case 2

                    ' Each entity's end point is read as dpT0 so the walk runs toward the chain's
                    ' start.
                    For i = iCount - 1 To 0 Step -1

                        kind = gActiveCAD.GetKind(gTempEHandles(i))

                        If kind = 1 Then 'line

                            GetPointBP(gTempEHandles(i), 1, dpT0)
                            GetPointBP(gTempEHandles(i), 0, dpT1)
                            dDist = LINELENGTH(dpT0, dpT1)

                        ElseIf kind = 8 Then 'arc

                            GetPointBP(gTempEHandles(i), 2, dpT0)
                            GetPointBP(gTempEHandles(i), 0, dpT1)
                            GetPointBP(gTempEHandles(i), 1, dpT2)
                            dDist = LENGTHOFARC(dpT0, dpT2, dpT1)

                        End If

                        dTempDistRemaining = dDist

                        If dDistRemaining > dTempDistRemaining Then

                            If Math.Round(dpT0.X, 3) = Math.Round(dpP0.X, 3) And Math.Round(dpT0.Y, 3) = Math.Round(dpP0.Y, 3) Then
                                dpP0.X = dpT1.X : dpP0.Y = dpT1.Y
                            Else
                                dpP0.X = dpT0.X : dpP0.Y = dpT0.Y
                            End If

                            dDistRemaining = dDistRemaining - dDist

                        Else
                            Exit For

                        End If

                    Next

            End Select

            ' When dDistance exceeds the chain's total length, i ends one step outside
            ' gTempEHandles. The last entity is then used again, measured from its near end.
            If i < 0 Or i > iCount - 1 Then
                i = If(i < 0, 0, iCount - 1)
                dDistRemaining = dDistRemaining + dDist
                If Math.Round(dpT0.X, 3) = Math.Round(dpP0.X, 3) And Math.Round(dpT0.Y, 3) = Math.Round(dpP0.Y, 3) Then
                    dpP0 = dpT1
                Else
                    dpP0 = dpT0
                End If
            End If
            ' LocatePt measures dDistRemaining from dpP0 along the chosen entity.
            LocatePt(gTempEHandles(i), dpP0, dDistRemaining, dpReturn)

            ' For tool 2150, the start point, the entity and the leftover distance are kept in
            ' gdpP1, glEHandle0 and gdNTDist.
            If glCurrUserTool = 2150 Then 'move 2 pts

                gdpP1.X = dpP0.X : gdpP1.Y = dpP0.Y
                glEHandle0 = gTempEHandles(i)
                gdNTDist = dDistRemaining

            End If

        Catch ex As Exception
            Dim currentMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try

        ' This reset sits outside the Try, so it runs even after an error.
        glPrevUserTool = glCurrUserTool
        glCurrUserTool = 0
        lblCmd.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Adds the midpoint of the first selected entity by locating half its EntityLength from its
    ''' point 0. There is no error handler here.
    ''' </summary>
    Friend Sub LocateMidPoint()

        Dim dLength As Double
        Dim lEHandle As Long = -1

        Dim bRet As Boolean

        bRet = gActiveCAD.FirstSelected(lEHandle)

        Dim dpDummy As Point2d
        Dim dpReturn As Point2d

        GetPointBP(lEHandle, 0, dpDummy)
        bRet = gActiveCAD.EntityLength(lEHandle, dLength)

        LocatePt(lEHandle, dpDummy, dLength / 2, dpReturn)
        AddPointBP(dpReturn)

        bRet = gActiveCAD.DeSelectAll()

        gActiveCAD.RedrawTool()
        glPrevUserTool = glCurrUserTool
        glCurrUserTool = 0
        lblCmd.Text = String.Empty

    End Sub

    Friend Sub SnapMidTwoPts()

        'ADDS POINT TO MIDDLE OF TWO DEFINED POINTS.

        gActiveCAD.SetLayer(-1, 8)
        ' The new point takes layer 8 and colInternalLine, and both settings are returned to
        ' Obj.Layer and Obj.Color afterward.
        gActiveCAD.SetColor(-1, colInternalLine)

        Dim dpReturn As Point2d

        LocateMid(gdpP0, gdpP1, dpReturn)
        AddPointBP(dpReturn)
        gActiveCAD.SetLayer(-1, Obj.Layer)
        gActiveCAD.SetColor(-1, Obj.Color)

        gActiveCAD.RedrawTool()
        glPrevUserTool = glCurrUserTool
        glCurrUserTool = 0
        lblCmd.Text = String.Empty

    End Sub

End Module
