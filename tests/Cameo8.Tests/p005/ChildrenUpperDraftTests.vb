Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The upper garments draft whole pieces (issue 27): the front (layer 100) and back (104) are closed
    ''' outlines (shoulder, armhole, side seam, hem and neckline meet end to end) and the armhole lengths the
    ''' drafts work out lie within the chart's plausible values and grow with a bigger chart.
    ''' </summary>
    <Collection("p005")>
    Public Class ChildrenUpperDraftTests

        ''' <summary>
        ''' The arcs of a piece's outline: the lines and arcs on its layer less every one with an end that meets no
        ''' other (markings, and, piece by piece, whatever an open outline leaves hanging). A bodice keeps its
        ''' neckline and armhole arcs (and their seam allowance); with a missing armhole or shoulder none is left.
        ''' Ends at or below dOpenBelow count as met (a jumpsuit's bodice goes on into its pants).
        ''' </summary>
        Private Shared Function OutlineArcs(ByVal cad As CADEngine.NET.CADControl, ByVal lLayer As Long, ByVal dOpenBelow As Double) As Integer
            Dim edges As New List(Of Tuple(Of PointF, PointF, Boolean))
            Dim h As Long
            Dim bOK As Boolean = cad.FirstValid(h)
            While bOK
                Dim k As Long = cad.GetKind(h)
                If cad.GetLayer(h) = lLayer AndAlso (k = 1 OrElse k = 8) Then
                    Dim x0, y0, x1, y1 As Double
                    cad.GetPoint(h, 0, x0, y0)
                    cad.GetPoint(h, cad.GetPointCount(h) - 1, x1, y1)
                    edges.Add(Tuple.Create(New PointF(CSng(x0), CSng(y0)), New PointF(CSng(x1), CSng(y1)), k = 8))
                End If
                bOK = cad.NextValid(h)
            End While
            Dim meets = Function(p As PointF) If(p.Y <= dOpenBelow, 2, edges.Sum(Function(e) If(Near(e.Item1, p), 1, 0) + If(Near(e.Item2, p), 1, 0)))
            Do
                Dim loose = edges.Where(Function(e) meets(e.Item1) = 1 OrElse meets(e.Item2) = 1).ToList
                If loose.Count = 0 Then Exit Do
                edges = edges.Except(loose).ToList
            Loop
            Return edges.Where(Function(e) e.Item3).Count
        End Function

        Private Shared Function Near(ByVal a As PointF, ByVal b As PointF) As Boolean
            Return Math.Abs(a.X - b.X) < 0.02 AndAlso Math.Abs(a.Y - b.Y) < 0.02
        End Function

        ''' <summary>Opens the screen from the welcome screen, checks its pieces and returns the armhole lengths (front + back).</summary>
        Private Shared Function DraftedArmhole(ByVal sButton As String) As Double
            ' The jumpsuit's upper part is checked down to its waist (y 0).
            Dim dOpenBelow As Double = If(sButton = "btnJumpsuits", 0.01, Double.NegativeInfinity)
            Dim frm As Form = ChildrenStart.OpenFromWelcome(sButton)
            Dim cad = CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
            Assert.InRange(OutlineArcs(cad, 100, dOpenBelow), 3, 99)
            Assert.InRange(OutlineArcs(cad, 104, dOpenBelow), 3, 99)
            For Each d In {gdFArmLength, gdBArmLength}
                Assert.InRange(d, udtMeas.ChestCir / 5, udtMeas.ChestCir / 3)
            Next
            Return gdFArmLength + gdBArmLength
        End Function

        <Theory>
        <InlineData("btnBlouses")>
        <InlineData("btnDresses")>
        <InlineData("btnJackets")>
        <InlineData("btnJumpsuits")>
        Public Sub UpperGarment_DraftsClosedBodicesWhoseArmholeFollowsTheChart(sButton As String)
            ChildrenStart.Boxes.Clear()
            Dim dSample As Double = DraftedArmhole(sButton)
            ChildrenStart.SaveAndLoadChart("p005 Bigger", "10", 34, 30, 36)
            Try
                Assert.True(DraftedArmhole(sButton) > dSample)
            Finally
                ChildrenStart.DropChart("p005 Bigger")
            End Try
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        <Theory>
        <InlineData("btnToddlers", "3 T")>
        <InlineData("btnInfants", "12 mo")>
        Public Sub ToddlerAndInfant_DraftClosedBodices(sButton As String, sAge As String)
            ChildrenStart.SaveAndLoadChart("p005 Little", sAge, 22, 21, 22)
            Try
                DraftedArmhole(sButton)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("p005 Little")
            End Try
        End Sub

    End Class

End Namespace
