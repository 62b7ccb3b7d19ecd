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

    End Class

End Namespace
