Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The neck edges of the Tops' collars, picked as the user picks them: each is as long as the
    ''' neckline it is sewn to, and its centre-front notch stands on it at centre front.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenCollarNeckTests

        Private Shared Sub OnClick(ByVal c As Control)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        Private Shared Sub ClickItem(ByVal lst As DevExpress.XtraEditors.BaseListBoxControl, ByVal sItem As String)
            lst.SelectedItem = sItem
            Assert.Equal(sItem, lst.Text)
            OnClick(lst)
        End Sub

        ''' <summary>
        ''' The collar's neck edge: the arc on layer 116 with an end at the shoulder point (x, 0), as its centre,
        ''' radius, the angle of its shoulder end and the turn (signed) from there to its other end.
        ''' </summary>
        Private Shared Function NeckArc(cad As CADEngine.NET.CADControl, dShoulderX As Double) As (Cx As Double, Cy As Double, R As Double, Start As Double, Span As Double)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetLayer(lHandle) = 116 AndAlso cad.GetKind(lHandle) = KIND_ARC Then
                    Dim cx, cy, r, st, sp As Double
                    cad.GetArcData(lHandle, cx, cy, r, st, sp)
                    If Math.Abs(cx + r * Math.Cos(st) - dShoulderX) < 0.01 AndAlso Math.Abs(cy + r * Math.Sin(st)) < 0.01 Then Return (cx, cy, r, st, sp)
                    If Math.Abs(cx + r * Math.Cos(st + sp) - dShoulderX) < 0.01 AndAlso Math.Abs(cy + r * Math.Sin(st + sp)) < 0.01 Then Return (cx, cy, r, st + sp, -sp)
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Assert.Fail("no neck edge from the shoulder point at x " & dShoulderX)
            Return Nothing
        End Function

        ''' <summary>The centre of the diamond notch on layer 116 (its four slanted sides, 1/8 each way).</summary>
        Private Shared Function DiamondCentre(cad As CADEngine.NET.CADControl) As PointF
            Dim lstPts As New List(Of PointF)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetLayer(lHandle) = 116 AndAlso cad.GetKind(lHandle) = KIND_LINE Then
                    Dim x0, y0, x1, y1 As Double
                    cad.GetPoint(lHandle, 0, x0, y0)
                    cad.GetPoint(lHandle, 1, x1, y1)
                    If Math.Abs(Math.Abs(x1 - x0) - 0.125) < 0.001 AndAlso Math.Abs(Math.Abs(y1 - y0) - 0.125) < 0.001 Then
                        lstPts.Add(New PointF(CSng(x0), CSng(y0)))
                        lstPts.Add(New PointF(CSng(x1), CSng(y1)))
                    End If
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Assert.Equal(8, lstPts.Count)
            Return New PointF(lstPts.Average(Function(p) p.X), lstPts.Average(Function(p) p.Y))
        End Function

        ''' <summary>
        ''' The Loose Hood's neck edge runs the front neck length from the shoulder mark; with the Hidden Placket
        ''' front the Wing Tip's runs one extension further, and the Wing Tip's and the Convertible's centre-front
        ''' notch stands on it the front neck length from the shoulder.
        ''' </summary>
        <Fact>
        Public Sub Tops_TheCollarNeckEdgesFitTheNeckline()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabCollar
            Application.DoEvents()
            frm.CAD1.ClearDrawing()
            ClickItem(frm.lstCollarStyles, "Loose Hood")
            ' The hood's neck edge starts 3 past the back neck length.
            Dim arc = NeckArc(frm.CAD1, gdBNeckLength + 3)
            Assert.Equal(gdFNeckLength, arc.R * Math.Abs(arc.Span), 2)

            OnClick(frm.optClosure7)
            Assert.Equal(7, udtStyle.UClosure)
            Dim dExtension As Double = udtSetting.ButtonWidth / 2 + If(udtSetting.ButtonWidth < 0.75, 0.25, 0.5)
            For Each sCollar In {"Wing Tip", "Convertible"}
                frm.CAD1.ClearDrawing()
                ClickItem(frm.lstCollarStyles, sCollar)
                arc = NeckArc(frm.CAD1, gdBNeckLength)
                If sCollar = "Wing Tip" Then
                    Assert.Equal(gdBNeckLength + gdFNeckLength + dExtension, arc.Cx + arc.R * Math.Cos(arc.Start + arc.Span), 2)
                End If
                Dim ptNotch As PointF = DiamondCentre(frm.CAD1)
                Assert.Equal(arc.R, Math.Sqrt((ptNotch.X - arc.Cx) ^ 2 + (ptNotch.Y - arc.Cy) ^ 2), 2)
                Dim dTurn As Double = Math.Atan2(ptNotch.Y - arc.Cy, ptNotch.X - arc.Cx) - arc.Start
                If dTurn > Math.PI Then dTurn -= 2 * Math.PI
                If dTurn < -Math.PI Then dTurn += 2 * Math.PI
                dTurn *= Math.Sign(arc.Span)
                Assert.True(Math.Abs(arc.R * dTurn - gdFNeckLength) < 0.02, String.Format("{0}: notch at ({1:F3}, {2:F3}), {3:F3} along the neck edge", sCollar, ptNotch.X, ptNotch.Y, arc.R * dTurn))
            Next
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>The Sport collar of a Hidden Placket front with no back closure is cut on the fold at centre back: its CB edge is a mirror line.</summary>
        <Fact>
        Public Sub Tops_TheSportCollarOfAnOpenFrontIsCutOnTheFoldAtCentreBack()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabCollar
            Application.DoEvents()
            OnClick(frm.optClosure7)
            Assert.Equal(7, udtStyle.UClosure)
            Assert.Equal(0, udtStyle.BClosure)
            frm.CAD1.ClearDrawing()
            ClickItem(frm.lstCollarStyles, "Sport")
            Dim bMirror As Boolean
            Dim lHandle As Long
            Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                If frm.CAD1.GetLayer(lHandle) = 116 AndAlso frm.CAD1.GetKind(lHandle) = KIND_LINE Then
                    frm.CAD1.GetPoint(lHandle, 0, x0, y0)
                    frm.CAD1.GetPoint(lHandle, 1, x1, y1)
                    If x0 = 0 AndAlso x1 = 0 AndAlso frm.CAD1.GetXData(lHandle, XDataGradeRefLine) = XDataMirrorLine Then bMirror = True
                End If
                bOK = frm.CAD1.NextValid(lHandle)
            End While
            Assert.True(bMirror, "Sport collar: its centre back is no mirror line")
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The Off Shoulder collar (004's DrawCollar, style 15, draws this one) is drafted whole, neck and arm tops of
        ''' both sides: its centre front is no mirror line, so the band is not doubled again; it is cut once.
        ''' </summary>
        <Fact>
        Public Sub OffShoulderCollar_TheWholeBandIsNoHalfToMirror()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.CAD1.ClearDrawing()
            OffShoulderCollar()
            Assert.False(CheckForMirrorLine(116), "the whole Off Shoulder collar has a mirror line at x " & gdpP0.X)
            Assert.True(CheckForDoNotCopy(116), "the Off Shoulder collar is not cut once")
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The jumpsuit's culotte front for a waist, drafted after the culotte jumpsuit front of another size: its centre
        ''' front runs from the CF waist down to the culottes' mid hip (the front crotch width over, half the crotch depth
        ''' less the crotch height down), where the crotch curve starts.
        ''' </summary>
        <Fact>
        Public Sub JumpsuitCulottesFrontForWaist_TheCentreFrontEndsAtTheCulottesMidHip()
            Dim frm = ChildrenStart.OpenFromWelcome("btnJumpsuits")
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            Dim dCrotchWidth As Double = udtSetting.FCrotchWidth
            Try
                udtSetting.FCrotchWidth = dCrotchWidth + 1
                JumpsuitCulottesFront()
            Finally
                udtSetting.FCrotchWidth = dCrotchWidth
            End Try
            gActiveCAD.ClearDrawing()
            JumpsuitCulottesFrontForWaist()
            ' The piece is moved down by its CF waist height (the side seam) and 5, so its CF waist stands at (0, -5).
            Dim dX As Double = udtSetting.FCrotchWidth
            Dim dY As Double = -5 - (gdCrotchDepth + udtSetting.CrotchEase) / 2 + udtSetting.FCrotchHeight
            Dim lstEnds As New List(Of String)
            Dim bCF, bArc As Boolean
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = uLFront AndAlso (gActiveCAD.GetKind(lHandle) = KIND_LINE OrElse gActiveCAD.GetKind(lHandle) = KIND_ARC) Then
                    Dim pts(1) As PointF
                    For i As Integer = 0 To 1
                        Dim x, y As Double
                        gActiveCAD.GetPoint(lHandle, If(i = 0, 0, gActiveCAD.GetPointCount(lHandle) - 1), x, y)
                        pts(i) = New PointF(CSng(x), CSng(y))
                    Next
                    Dim bEndsAtMidHip As Boolean = pts.Any(Function(p) Math.Abs(p.X - dX) < 0.001 AndAlso Math.Abs(p.Y - dY) < 0.001)
                    If gActiveCAD.GetKind(lHandle) = KIND_LINE AndAlso pts.Any(Function(p) Math.Abs(p.X) < 0.001 AndAlso Math.Abs(p.Y + 5) < 0.001) Then
                        lstEnds.Add(String.Format("({0:F3}, {1:F3})-({2:F3}, {3:F3})", pts(0).X, pts(0).Y, pts(1).X, pts(1).Y))
                        If bEndsAtMidHip Then bCF = True
                    End If
                    If gActiveCAD.GetKind(lHandle) = KIND_ARC AndAlso bEndsAtMidHip Then bArc = True
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Assert.True(bCF, String.Format("mid hip ({0:F3}, {1:F3}); lines from the CF waist: {2}", dX, dY, String.Join(", ", lstEnds)))
            Assert.True(bArc, "no crotch curve from the mid hip")
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The toddler's revere facing with the peak lapel, drafted after a revere front of another neck width: its roll
        ''' line and notch edge start at the front's neck point, where its shoulder edge starts.
        ''' </summary>
        <Fact>
        Public Sub Toddlers_ThePeakedRevereFacingStartsAtTheFrontNeckPoint()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Dim iCollar As Integer = udtStyle.CollarStyle, iLapel As Integer = udtStyle.LapelStyle, dNeck As Double = udtSetting.NeckWidth
            Try
                ChildrenStart.OpenFromWelcome("btnToddlers")
                Application.DoEvents()
                ChildrenStart.Boxes.Clear()
                udtStyle.CollarStyle = cCReverse
                udtStyle.LapelStyle = 2
                udtSetting.NeckWidth = dNeck + 0.5
                DrawToddlers()
                RevereNeckline(100, colUFront)
                udtSetting.NeckWidth = dNeck
                DrawToddlers()
                gActiveCAD.ClearDrawing()
                RevereNecklineFacing()
                ' The roll line, the notch edge and the shoulder edge.
                Dim iAtNeck As Integer
                Dim lHandle As Long
                Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
                While bOK
                    If gActiveCAD.GetLayer(lHandle) = 129 AndAlso gActiveCAD.GetKind(lHandle) = KIND_LINE Then
                        For Each i In {0, 1}
                            Dim x, y As Double
                            gActiveCAD.GetPoint(lHandle, i, x, y)
                            If Math.Abs(x - gdpFNeckPt.X) + Math.Abs(y - gdpFNeckPt.Y) < 0.001 Then iAtNeck += 1
                        Next
                    End If
                    bOK = gActiveCAD.NextValid(lHandle)
                End While
                Assert.Equal(3, iAtNeck)
            Finally
                udtStyle.CollarStyle = iCollar
                udtStyle.LapelStyle = iLapel
                udtSetting.NeckWidth = dNeck
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Little")
            End Try
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

    End Class

End Namespace
