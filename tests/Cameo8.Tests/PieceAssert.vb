Imports Xunit

Namespace Global

    ''' <summary>
    ''' The shape check of the libraries' drafting tests: each piece a draft puts on a layer is closed
    ''' and none of its curves is a circle.
    ''' </summary>
    Friend Module PieceAssert

        Private Const KIND_LINE As Long = 1
        Private Const KIND_ARC As Long = 8
        Private Const TOUCH As Double = 0.04

        ''' <summary>
        ''' Checks the pieces on the given layers of a drawing: every line or arc with an end that
        ''' touches no other entity left (within 0.04 of any point along it) is dropped, again and
        ''' again, so what stays is the closed outline with its darts and allowances. A layer fails
        ''' when nothing stays, when a curve longer than 1 (an armhole, a neckline) was dropped, or
        ''' when an arc turns half a circle or more.
        ''' </summary>
        Friend Sub AssertClosedPieces(cad As CADEngine.NET.CADControl, sDraft As String, ParamArray iLayers() As Integer)
            For Each iLayer In iLayers
                AssertClosedLayer(cad, sDraft, iLayer, Nothing)
            Next
        End Sub

        ''' <summary>
        ''' The same check of one piece's outline alone: its seam allowances (drawn in seamColour) left
        ''' out, for drafts whose allowances do not go all round.
        ''' </summary>
        Friend Sub AssertClosedOutline(cad As CADEngine.NET.CADControl, sDraft As String, iLayer As Integer, seamColour As Color)
            AssertClosedLayer(cad, sDraft, iLayer, seamColour)
        End Sub

        ''' <summary>
        ''' The closed check, and no two lines or arcs longer than 1 of what stays (the outline, its darts and
        ''' allowances) cross away from their ends: a seam run across another, a stray line over the piece.
        ''' </summary>
        Friend Sub AssertSimplePieces(cad As CADEngine.NET.CADControl, sDraft As String, ParamArray iLayers() As Integer)
            For Each iLayer In iLayers
                AssertClosedLayer(cad, sDraft, iLayer, Nothing, True)
            Next
        End Sub

        Private Sub AssertClosedLayer(cad As CADEngine.NET.CADControl, sDraft As String, iLayer As Integer, seamColour As Color?, Optional bSimple As Boolean = False)
            ' Each entity as the points along it, and whether it is an arc longer than 1.
            Dim lstShapes As New List(Of (Pts As List(Of PointF), LongArc As Boolean))
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim lKind As Long = cad.GetKind(lHandle)
                Dim r, g, b As Long
                cad.GetColorRGB(lHandle, r, g, b)
                Dim bSeam As Boolean = seamColour.HasValue AndAlso Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = seamColour.Value.ToArgb()
                If cad.GetLayer(lHandle) = iLayer AndAlso (lKind = KIND_LINE OrElse lKind = KIND_ARC) AndAlso Not bSeam Then
                    Dim lstPts As New List(Of PointF)
                    Dim bLongArc As Boolean = False
                    If lKind = KIND_LINE Then
                        Dim x0, y0, x1, y1 As Double
                        cad.GetPoint(lHandle, 0, x0, y0)
                        cad.GetPoint(lHandle, 1, x1, y1)
                        lstPts.Add(New PointF(CSng(x0), CSng(y0)))
                        lstPts.Add(New PointF(CSng(x1), CSng(y1)))
                    Else
                        Dim cx, cy, dRadius, dStart, dSpan As Double
                        cad.GetArcData(lHandle, cx, cy, dRadius, dStart, dSpan)
                        Assert.True(Math.Abs(dSpan) < Math.PI, String.Format("{0}: an arc on layer {1} turns {2:F2} rad", sDraft, iLayer, dSpan))
                        For i = 0 To 32
                            Dim dAngle As Double = dStart + dSpan * i / 32
                            lstPts.Add(New PointF(CSng(cx + dRadius * Math.Cos(dAngle)), CSng(cy + dRadius * Math.Sin(dAngle))))
                        Next
                        bLongArc = dRadius * Math.Abs(dSpan) > 1
                    End If
                    lstShapes.Add((lstPts, bLongArc))
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Assert.True(lstShapes.Count > 0, sDraft & ": nothing on layer " & iLayer)

            Dim bKept = Enumerable.Repeat(True, lstShapes.Count).ToArray()
            Dim bDropped As Boolean = True
            While bDropped
                bDropped = False
                For i = 0 To lstShapes.Count - 1
                    If Not bKept(i) Then Continue For
                    Dim iShape As Integer = i
                    Dim Touches = Function(pt As PointF) Enumerable.Range(0, lstShapes.Count).Any(
                        Function(j) j <> iShape AndAlso bKept(j) AndAlso NearPolyline(pt, lstShapes(j).Pts))
                    If Not Touches(lstShapes(i).Pts.First()) OrElse Not Touches(lstShapes(i).Pts.Last()) Then
                        bKept(i) = False
                        bDropped = True
                    End If
                Next
            End While
            Assert.True(bKept.Any(Function(k) k), sDraft & ": the piece on layer " & iLayer & " is not closed")
            Dim lstOpen = Enumerable.Range(0, lstShapes.Count).Where(Function(i) lstShapes(i).LongArc AndAlso Not bKept(i)).ToList()
            Assert.True(lstOpen.Count = 0, String.Format("{0}: the piece on layer {1} is open at the curve from {2}", sDraft, iLayer,
                String.Join(", ", lstOpen.Select(Function(i) String.Format("({0:F2}, {1:F2})", lstShapes(i).Pts.First().X, lstShapes(i).Pts.First().Y)))))
            If Not bSimple Then Return
            ' no two kept shapes longer than 1 (not markings) cross away from their ends
            Dim lstKept = Enumerable.Range(0, lstShapes.Count).Where(Function(i) bKept(i) AndAlso lstShapes(i).Pts.Zip(lstShapes(i).Pts.Skip(1), Function(p, q) Math.Abs(q.X - p.X) + Math.Abs(q.Y - p.Y)).Sum() > 1).Select(Function(i) lstShapes(i).Pts).ToList()
            For i = 0 To lstKept.Count - 1
                For j = i + 1 To lstKept.Count - 1
                    Dim ptCross = Crossing(lstKept(i), lstKept(j))
                    Assert.True(ptCross Is Nothing, String.Format("{0}: the piece on layer {1} crosses itself at {2}", sDraft, iLayer, ptCross))
                Next
            Next
        End Sub

        ''' <summary>Where two polylines cross at a point more than 2 TOUCH from the ends of both, or Nothing.</summary>
        Private Function Crossing(a As List(Of PointF), b As List(Of PointF)) As PointF?
            Dim lstEnds = {a.First(), a.Last(), b.First(), b.Last()}
            For i = 0 To a.Count - 2
                For j = 0 To b.Count - 2
                    Dim dx1 As Double = a(i + 1).X - a(i).X, dy1 As Double = a(i + 1).Y - a(i).Y
                    Dim dx2 As Double = b(j + 1).X - b(j).X, dy2 As Double = b(j + 1).Y - b(j).Y
                    Dim dDen As Double = dx1 * dy2 - dy1 * dx2
                    If Math.Abs(dDen) < 0.000000001 Then Continue For
                    Dim t As Double = ((b(j).X - a(i).X) * dy2 - (b(j).Y - a(i).Y) * dx2) / dDen
                    Dim u As Double = ((b(j).X - a(i).X) * dy1 - (b(j).Y - a(i).Y) * dx1) / dDen
                    If t < 0 OrElse t > 1 OrElse u < 0 OrElse u > 1 Then Continue For
                    Dim pt As New PointF(CSng(a(i).X + t * dx1), CSng(a(i).Y + t * dy1))
                    If Not lstEnds.Any(Function(e) Math.Abs(e.X - pt.X) + Math.Abs(e.Y - pt.Y) < TOUCH * 2) Then Return pt
                Next
            Next
            Return Nothing
        End Function

        ''' <summary>The width of a front skirt (layer 108) at its hem, for the hem sweep tests: the span of its lines' ends within 1 of its lowest.</summary>
        Friend Function HemWidth(cad As CADEngine.NET.CADControl) As Double
            Dim lstPts As New List(Of PointF)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetLayer(lHandle) = 108 AndAlso cad.GetKind(lHandle) = 1 Then
                    For i = 0 To 1
                        Dim x, y As Double
                        cad.GetPoint(lHandle, i, x, y)
                        lstPts.Add(New PointF(CSng(x), CSng(y)))
                    Next
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Dim dHem As Single = lstPts.Min(Function(p) p.Y)
            Dim lstHem = lstPts.Where(Function(p) p.Y <= dHem + 1).ToList()
            Return lstHem.Max(Function(p) p.X) - lstHem.Min(Function(p) p.X)
        End Function

        ''' <summary>Whether a point lies within TOUCH of a polyline.</summary>
        Private Function NearPolyline(pt As PointF, lstPts As List(Of PointF)) As Boolean
            For i = 0 To lstPts.Count - 2
                Dim a = lstPts(i), b = lstPts(i + 1)
                Dim dx As Double = b.X - a.X, dy As Double = b.Y - a.Y
                Dim dLen2 As Double = dx * dx + dy * dy
                Dim t As Double = If(dLen2 = 0, 0, Math.Max(0, Math.Min(1, ((pt.X - a.X) * dx + (pt.Y - a.Y) * dy) / dLen2)))
                Dim ex As Double = a.X + t * dx - pt.X, ey As Double = a.Y + t * dy - pt.Y
                If ex * ex + ey * ey < TOUCH * TOUCH Then Return True
            Next
            Return False
        End Function

    End Module

End Namespace
