''' <summary>
''' Places point entities at measured positions on lines and arcs, and splits a selected line or arc
''' into equal pieces. LocatePointTool dispatches the work. For a distance, it measures along the
''' single entity in glEHandle0 from the picked point gdpP0, or it hands the chain in gTempEHandles
''' to LocatePointOnMultipleObjects. For a count, it calls LocateMultiplePoints. Geometry is read
''' through GetPointBP and gActiveCAD, and results are added through AddPointBP or gActiveCAD. On
''' its normal path, every routine ends by moving glCurrUserTool into glPrevUserTool and then
''' clearing it and lblCmd; all but LocatePointOnMultipleObjects also deselect and redraw.
''' </summary>
Module modEditorLocateTools


    Friend Sub LocatePointTool(ByVal dDistance As Double, ByVal iLocatePointType As Integer)

        Dim dpPtA As Point2d
        Dim bReturn As Boolean
        Dim iNumPoints As Integer
        Dim iCount As Integer

        Try
            gdpP0.X = gdpP0.X
            gdpP0.Y = gdpP0.Y

            ' iLocatePointType 0 treats dDistance as a length to measure and 1 treats it as a
            ' count of points; any other value goes straight to the cleanup below.
            Select Case iLocatePointType

                Case 0
                    ' The counter gives how many entities make up the pick. With 1, the distance
                    ' is measured on glEHandle0 alone; above 1, the chain in gTempEHandles is
                    ' walked. With 0, nothing is located and no point is added.
                    iCount = GetSortedEntityCounter()
                    If iCount = 1 Then
                        Call LocatePt(glEHandle0, gdpP0, dDistance, dpPtA)
                    ElseIf iCount > 1 Then
                        Call LocatePointOnMultipleObjects(iCount, dDistance, dpPtA)
                    End If
                    If iCount > 0 Then Call AddPointBP(dpPtA)
                    gActiveCAD.DeSelectAll()

                Case 1
                    ' CInt rounds to the nearest whole number with halves going to the even one,
                    ' so 2.5 asks for 2 points and 3.5 for 4.
                    iNumPoints = CInt(dDistance)
                    Call LocateMultiplePoints(iNumPoints)

            End Select

            ' On the normal path this cleanup runs for every iLocatePointType, including unknown
            ' ones.
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            lblCmd.Text = ""

        Catch ex As Exception
            ' On an exception the cleanup above is skipped, so the selection, current tool and
            ' command label are left as they were.
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Places evenly spaced points on the entity in glEHandle0, with none at its ends.
    ''' </summary>
    Friend Sub LocateMultiplePoints(ByVal iNumPoints As Integer)
        Dim dpPt0 As Point2d
        Dim dpPtn As Point2d
        Dim dpCP As Point2d
        Dim dSP As Point2d
        Dim dRadius As Double = 0.0
        Dim dSA As Double = 0.0
        Dim dEA As Double = 0.0
        Dim dArcPt0 As Point2d
        Dim dArcPtn As Point2d
        Dim dLineLength As Double
        Dim dIncrement As Double
        Dim dArcIncrement As Double
        Dim dpReturn As Point2d
        Dim i As Integer
        Dim bReturn As Boolean
        Dim dLoop As Double
        Dim lKind As Long
        Dim lTempHandle As Long

        Try
            'Get the point along a line and create those points.
            iNumPoints = iNumPoints + 1

            ' The count was raised by one just above, so the entity is cut into that many equal
            ' spans and only the inner division points are wanted. For example, asking for 3
            ' points gives 4 spans.
            lKind = gActiveCAD.GetKind(glEHandle0)
            If lKind = EntityType.egLINE Then
                Call GetPointBP(glEHandle0, 0, dpPt0)
                Call GetPointBP(glEHandle0, 1, dpPtn)
                dLineLength = LINELENGTH(dpPt0, dpPtn)

                ' Worked example: a line of length 8 with 3 requested points gives 4 spans of 2,
                ' and the loop places points 2, 4 and 6 from dpPt0.
                dIncrement = dLineLength / iNumPoints
                dpReturn = dpPt0
                For i = 1 To iNumPoints - 1
                    ' dIncrement / dLineLength equals one over the raised count, so each pass adds
                    ' one span's share of the X and Y differences to the previous point.
                    dpReturn.X = dpReturn.X + dIncrement / dLineLength * (dpPtn.X - dpPt0.X)
                    dpReturn.Y = dpReturn.Y + dIncrement / dLineLength * (dpPtn.Y - dpPt0.Y)
                    Call AddPointBP(dpReturn)
                    lTempHandle = gActiveCAD.GetLastHandle
                Next i

            ElseIf lKind = EntityType.egARC Then
                ' The arc is stepped by angle: dEA divided by the raised count gives the angle
                ' between successive points.
                Call GetArcDataBP(dpCP, dRadius, dSA, dEA)
                dArcIncrement = dEA / iNumPoints
                dLoop = dArcIncrement / 2
                For i = 1 To iNumPoints
                    ' Only the first pass builds the starting point from centre, radius and start
                    ' angle dSA; later passes chain from the previously placed point through dSP.
                    If i = 1 Then
                        dSP.X = dpCP.X + dRadius * Math.Cos(dSA)
                        dSP.Y = dpCP.Y + dRadius * Math.Sin(dSA)
                    End If
                    ' LinePt derives each new point from the centre, the previous point, the
                    ' radius and the angular step.
                    Call LinePt(dpCP, dSP, dRadius, dArcIncrement, dArcPt0)
                    Call LinePt(dpCP, dSP, dRadius, dLoop, dArcPtn)
                    Call AddPointBP(dArcPt0)
                    dSP = dArcPt0
                Next i
                ' The arc loop adds one point per span, which is one more than the line branch.
                ' The last point added is looked up, made current and marked erased, leaving the
                ' requested count.
                lTempHandle = gActiveCAD.GetLastHandle()
                gActiveCAD.SetCurrentEntity(lTempHandle)
                gActiveCAD.SetErased(lTempHandle, True)
                gActiveCAD.Draw(lTempHandle)
            End If
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            lblCmd.Text = ""

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Replaces the first selected line or arc with iNumPoints pieces of equal length, erasing the
    ''' original. Index 0 of dpReturn holds the start and index iNumPoints holds the far end.
    ''' </summary>
    Friend Sub SegmentObjects(ByVal iNumPoints As Integer)
        Dim i As Integer
        Dim dDistance As Double
        Dim dIncrement As Double
        Dim dpPt0 As Point2d
        Dim dpPtn As Point2d
        Dim dpArcEnd As Point2d
        Dim dpReturn(iNumPoints + 1) As Point2d
        Dim dpReturnA(iNumPoints + 1) As Point2d
        Dim bReturn As Boolean
        Dim lEh As Long = -1
        Dim lKind As Long
        Dim dArcLength As Double

        Try
            bReturn = gActiveCAD.FirstSelected(lEh)
            lKind = gActiveCAD.GetKind(lEh)

            If lKind = EntityType.egLINE Then
                Call GetPointBP(lEh, 0, dpPt0)
                Call GetPointBP(lEh, 1, dpPtn)
                bReturn = gActiveCAD.SetErased(lEh, True)
                dArcLength = LINELENGTH(dpPt0, dpPtn)
                ' Example: a line of length 10 split 4 ways gives an increment of 2.5, inner
                ' points at 2.5, 5 and 7.5 from dpPt0, and four new lines.
                dIncrement = dArcLength / iNumPoints
                dpReturn(0).X = dpPt0.X
                dpReturn(0).Y = dpPt0.Y
                ' The ends are copied rather than located, so the pieces meet the original end
                ' points exactly.
                dpReturn(iNumPoints).X = dpPtn.X
                dpReturn(iNumPoints).Y = dpPtn.Y
                dDistance = dIncrement
                For i = 1 To iNumPoints - 1
                    Call LocatePt(lEh, dpPt0, dDistance, dpReturn(i))
                    dDistance += dIncrement
                Next
                ' Piece i runs from point i to point i+1. With iNumPoints of 0 neither loop runs,
                ' so the original is erased and nothing is added.
                For i = 0 To iNumPoints - 1
                    Call gActiveCAD.AddLine(dpReturn(i).X, dpReturn(i).Y, dpReturn(i + 1).X, dpReturn(i + 1).Y)
                Next

            ElseIf lKind = EntityType.egARC Then
                ' For an arc, point 0 is taken as the start and point 2 as the end. Point 1 is the
                ' extra point LENGTHOFARC takes between them.
                Call GetPointBP(lEh, 0, dpPt0)
                Call GetPointBP(lEh, 1, dpPtn)
                Call GetPointBP(lEh, 2, dpArcEnd)
                bReturn = gActiveCAD.SetErased(lEh, True)
                dArcLength = LENGTHOFARC(dpPt0, dpPtn, dpArcEnd)
                dIncrement = dArcLength / iNumPoints
                dpReturn(0).X = dpPt0.X
                dpReturn(0).Y = dpPt0.Y
                dpReturn(iNumPoints).X = dpArcEnd.X
                dpReturn(iNumPoints).Y = dpArcEnd.Y
                ' dpReturnA holds, for each division point, a point 0.125 short of it along the
                ' arc. That point is used as the middle point of the piece ending there. The last
                ' one is measured from the arc end. Each piece must be longer than 0.125, or that
                ' middle point falls before the piece's start.
                Call LocatePt(lEh, dpArcEnd, 0.125, dpReturnA(iNumPoints))
                dDistance = dIncrement
                For i = 1 To iNumPoints - 1
                    Call LocatePt(lEh, dpPt0, dDistance, dpReturn(i))
                    Call LocatePt(lEh, dpPt0, dDistance - 0.125, dpReturnA(i))
                    dDistance += dIncrement
                Next
                For i = 0 To iNumPoints - 1
                    ' AddArc is given point i, the offset point just before i+1, and point i+1, in
                    ' that order.
                    Call gActiveCAD.AddArc(dpReturn(i).X, dpReturn(i).Y, dpReturnA(i + 1).X, dpReturnA(i + 1).Y, dpReturn(i + 1).X, dpReturn(i + 1).Y)
                Next
            End If
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            lblCmd.Text = ""

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the point lying dDistance along the chain of iCount entities in gTempEHandles,
    ''' measured from gdpP0, and returns it in dpReturn. The walk direction comes from which end of
    ''' the chain gdpP0 matches.
    ''' </summary>
    Friend Sub LocatePointOnMultipleObjects(ByVal iCount As Integer, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        Dim lKind As Long
        Dim dpStartPt As Point2d
        Dim dpEndPt As Point2d
        Dim dpArcEndPt As Point2d
        Dim dfDistance As Point2d
        Dim iPointCount As Integer = 0
        Dim dDistanceLeft As Double
        Dim dArcLength As Double
        Dim dTotalDist As Double = 0.0
        Dim iDirection As Integer = 0

        ' dfDistance tracks the chain end reached so far and starts at the picked point.
        dDistanceLeft = dDistance
        dfDistance.X = gdpP0.X
        dfDistance.Y = gdpP0.Y
        Try

            lKind = gActiveCAD.GetKind(gTempEHandles(0))
            If lKind = EntityType.egLINE Then
                Call GetPointBP(gTempEHandles(0), 0, dpStartPt)
                Call GetPointBP(gTempEHandles(0), 1, dpEndPt)
            ElseIf lKind = EntityType.egARC Then
                Call GetPointBP(gTempEHandles(0), 0, dpStartPt)
                Call GetPointBP(gTempEHandles(0), 1, dpArcEndPt)
                Call GetPointBP(gTempEHandles(0), 2, dpEndPt)
            End If

            ' Ends are compared after rounding to 3 decimals. So 1.0004 and 0.9996 both count as
            ' 1.000, while 1.0004 and 1.0006 do not match. A match on either end of the first
            ' entity walks forward through the array.
            If Math.Round(dpStartPt.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpStartPt.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                iDirection = 1
            ElseIf Math.Round(dpEndPt.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpEndPt.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                iDirection = 1
            Else

                ' Otherwise the last entity is tried, and a match walks backward. If neither end
                ' matches, iDirection stays 0, no walk is done, and the distance is measured on
                ' the first entity from gdpP0.
                lKind = gActiveCAD.GetKind(gTempEHandles(iCount - 1))
                If lKind = EntityType.egLINE Then
                    Call GetPointBP(gTempEHandles(iCount - 1), 0, dpStartPt)
                    Call GetPointBP(gTempEHandles(iCount - 1), 1, dpEndPt)
                ElseIf lKind = EntityType.egARC Then
                    Call GetPointBP(gTempEHandles(iCount - 1), 0, dpStartPt)
                    Call GetPointBP(gTempEHandles(iCount - 1), 1, dpArcEndPt)
                    Call GetPointBP(gTempEHandles(iCount - 1), 2, dpEndPt)
                End If

                If Math.Round(dpStartPt.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpStartPt.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                    iDirection = 2
                ElseIf Math.Round(dpEndPt.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpEndPt.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                    iDirection = 2
                End If
            End If

            Select Case iDirection
                Case 1
                    For iPointCount = 0 To iCount - 1
                        lKind = gActiveCAD.GetKind(gTempEHandles(iPointCount))
                        If lKind = EntityType.egLINE Then
                            Call GetPointBP(gTempEHandles(iPointCount), 0, dpStartPt)
                            Call GetPointBP(gTempEHandles(iPointCount), 1, dpEndPt)
                            dTotalDist = LINELENGTH(dpStartPt, dpEndPt)
                        ElseIf lKind = EntityType.egARC Then
                            Call GetPointBP(gTempEHandles(iPointCount), 0, dpStartPt)
                            Call GetPointBP(gTempEHandles(iPointCount), 2, dpEndPt)
                            Call GetPointBP(gTempEHandles(iPointCount), 1, dpArcEndPt)
                            dTotalDist = LENGTHOFARC(dpStartPt, dpArcEndPt, dpEndPt)
                        End If
                        dArcLength = dTotalDist

                        ' While the remaining distance exceeds this entity's length, dfDistance
                        ' moves to the end of it not yet reached, and the length is subtracted.
                        ' Example: lines of 5 and 4 with a distance of 7 leave 2 after the first
                        ' line, and the loop stops on the second with iPointCount 1.
                        If dDistanceLeft > dArcLength Then

                            If Math.Round(dpStartPt.X, 3) = Math.Round(dfDistance.X, 3) And Math.Round(dpStartPt.Y, 3) = Math.Round(dfDistance.Y, 3) Then
                                dfDistance.X = dpEndPt.X
                                dfDistance.Y = dpEndPt.Y
                            Else
                                dfDistance.X = dpStartPt.X
                                dfDistance.Y = dpStartPt.Y
                            End If
                            dDistanceLeft = dDistanceLeft - dTotalDist
                        Else
                            Exit For
                        End If
                    Next iPointCount
                Case 2
                    ' The backward walk swaps the start and end indices, so each entity is read
                    ' from the side facing the pick.
                    For iPointCount = iCount - 1 To 0 Step -1
                        lKind = gActiveCAD.GetKind(gTempEHandles(iPointCount))
                        If lKind = EntityType.egLINE Then
                            Call GetPointBP(gTempEHandles(iPointCount), 1, dpStartPt)
                            Call GetPointBP(gTempEHandles(iPointCount), 0, dpEndPt)
                            dTotalDist = LINELENGTH(dpStartPt, dpEndPt)
                        ElseIf lKind = EntityType.egARC Then
                            Call GetPointBP(gTempEHandles(iPointCount), 2, dpStartPt)
                            Call GetPointBP(gTempEHandles(iPointCount), 0, dpEndPt)
                            Call GetPointBP(gTempEHandles(iPointCount), 1, dpArcEndPt)
                            dTotalDist = LENGTHOFARC(dpStartPt, dpArcEndPt, dpEndPt)
                        End If
                        dArcLength = dTotalDist

                        If dDistanceLeft > dArcLength Then

                            If Math.Round(dpStartPt.X, 3) = Math.Round(dfDistance.X, 3) And Math.Round(dpStartPt.Y, 3) = Math.Round(dfDistance.Y, 3) Then
                                dfDistance.X = dpEndPt.X
                                dfDistance.Y = dpEndPt.Y
                            Else
                                dfDistance.X = dpStartPt.X
                                dfDistance.Y = dpStartPt.Y
                            End If
                            dDistanceLeft = dDistanceLeft - dTotalDist

                        Else
                            Exit For
                        End If
                    Next iPointCount
            End Select

            ' If the distance exceeds the whole chain, the loop ends without Exit For. iPointCount
            ' is then one past the last entity walked: iCount going forward, -1 going backward.
            ' In that case the last entity is used again, measured from its near end.
            If iPointCount < 0 Or iPointCount > iCount - 1 Then
                iPointCount = If(iPointCount < 0, 0, iCount - 1)
                ' Worked example: with lengths 5 and 4 and a distance of 12, the walk leaves 3.
                ' Adding the last length back gives 7, measured from the second line's near end,
                ' which dfDistance is reset to below.
                dDistanceLeft = dDistanceLeft + dTotalDist
                If Math.Round(dpStartPt.X, 3) = Math.Round(dfDistance.X, 3) And Math.Round(dpStartPt.Y, 3) = Math.Round(dfDistance.Y, 3) Then
                    dfDistance = dpEndPt
                Else
                    dfDistance = dpStartPt
                End If
            End If
            ' LocatePt measures dDistanceLeft from dfDistance along the chosen entity.
            Call LocatePt(gTempEHandles(iPointCount), dfDistance, dDistanceLeft, dpReturn)

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

        ' These resets sit outside the Try, so they also run after an error has been reported.
        glPrevUserTool = glCurrUserTool
        glCurrUserTool = 0
        lblCmd.Text = ""

    End Sub


    ''' <summary>
    ''' Adds a point halfway along the first selected entity, measured from its point 0 by half of
    ''' EntityLength; a length of 9 puts it 4.5 from there. There is no Try here, so an exception
    ''' passes to the caller.
    ''' </summary>
    Friend Sub LocateMidPoint()
        Dim bReturn As Boolean
        Dim lEh As Long = -1
        Dim dpPt As Point2d
        Dim dpPtn As Point2d
        Dim dDistance As Double = 0.0

        bReturn = gActiveCAD.FirstSelected(lEh)
        Call GetPointBP(lEh, 0, dpPt)
        bReturn = gActiveCAD.EntityLength(lEh, dDistance)
        Call LocatePt(lEh, dpPt, (dDistance / 2), dpPtn)
        Call AddPointBP(dpPtn)

        bReturn = gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        glPrevUserTool = glCurrUserTool
        glCurrUserTool = 0
        lblCmd.Text = ""

    End Sub
End Module
