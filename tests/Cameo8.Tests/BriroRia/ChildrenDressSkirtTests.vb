Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The Dresses' Gored skirt: past the centre back gore, the second back gore seam lies halfway
    ''' between the first and the side seam, so the side back and side gores (layers 113, 114) are as wide as each
    ''' other, as the front's side front and side gores (109, 110) are.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenDressSkirtTests

        ''' <summary>How wide the lines of a layer reach across (a straight gore's width, at no seam allowance).</summary>
        Private Shared Function LayerWidth(cad As CADEngine.NET.CADControl, iLayer As Integer) As Double
            Dim dMin As Double = Double.MaxValue, dMax As Double = Double.MinValue
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetLayer(lHandle) = iLayer AndAlso cad.GetKind(lHandle) = KIND_LINE Then
                    For i As Integer = 0 To 1
                        Dim x, y As Double
                        cad.GetPoint(lHandle, i, x, y)
                        dMin = Math.Min(dMin, x) : dMax = Math.Max(dMax, x)
                    Next
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Assert.True(dMax > dMin, "layer " & iLayer & " is empty")
            Return dMax - dMin
        End Function

        ''' <summary>The lines of a layer, each as its two ends (x0, y0, x1, y1).</summary>
        Private Shared Function LayerLines(cad As CADEngine.NET.CADControl, iLayer As Integer) As List(Of Double())
            Dim lst As New List(Of Double())
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetLayer(lHandle) = iLayer AndAlso cad.GetKind(lHandle) = KIND_LINE Then
                    Dim x0, y0, x1, y1 As Double
                    cad.GetPoint(lHandle, 0, x0, y0)
                    cad.GetPoint(lHandle, 1, x1, y1)
                    lst.Add({x0, y0, x1, y1})
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return lst
        End Function

        <Fact>
        Public Sub GoredSkirt_TheBackSideGoresAreAsWideAsEachOther()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnDresses"), frmDresses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            frm.cmbSeams.SelectedIndex = frm.cmbSeams.Properties.Items.IndexOf(0.0)
            Application.DoEvents()
            frm.lstSkirtStyles.SelectedItem = "Gored"
            Assert.Equal("Gored", frm.lstSkirtStyles.Text)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lstSkirtStyles, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal("Gored", udtStyleText.LStyle)
            Assert.Equal(LayerWidth(frm.CAD1, 109), LayerWidth(frm.CAD1, 110), 3)
            Assert.Equal(LayerWidth(frm.CAD1, 113), LayerWidth(frm.CAD1, 114), 3)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>The Toddlers' Two Piece Dress with a Gored skirt names its skirt front on the pattern, as its back.</summary>
        <Fact>
        Public Sub ToddlersGoredSkirt_TheFrontIsNamedAsTheBack()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                frm.lstMainStyles.SelectedItem = "Two Piece Dress"
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lstMainStyles, {EventArgs.Empty})
                Application.DoEvents()
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.optSkirt4, {EventArgs.Empty})
                Application.DoEvents()
                Assert.Equal("Gored", udtStyleText.LStyle)
                Dim lstLabels As New List(Of String)
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    lstLabels.Add(frm.CAD1.GetTextString(lHandle))
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                Assert.Contains("Pattern: Skirt Back", lstLabels)
                Assert.Contains("Pattern: Skirt Front", lstLabels)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

        ''' <summary>
        ''' The Dresses' Box Pleats skirt (the flared pleated skirt of modSkirtsFlared) picked on the Skirt tab: the back's
        ''' waist seam, centre back to the dart and on from the pleat to the side, measures the back waist.
        ''' </summary>
        <Fact>
        Public Sub FlaredPleatedSkirtBack_TheWaistSeamMeasuresTheBackWaist()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnDresses"), frmDresses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            frm.cmbSeams.SelectedIndex = frm.cmbSeams.Properties.Items.IndexOf(0.0)
            Application.DoEvents()
            frm.lstSkirtStyles.SelectedItem = "Box Pleats"
            Assert.Equal("Box Pleats", frm.lstSkirtStyles.Text)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lstSkirtStyles, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal("Box Pleats", udtStyleText.LStyle)
            ' The waist seam is the lines across the top of the piece, level with the centre back waist (the top of the
            ' leftmost line) or above it; the dart legs and the pleat reach down from it.
            Dim lines = LayerLines(frm.CAD1, 112)
            Dim dCb As Double = lines.Min(Function(l) Math.Min(l(0), l(2)))
            Dim dTop As Double = lines.Where(Function(l) Math.Min(l(0), l(2)) = dCb).Max(Function(l) Math.Max(l(1), l(3)))
            Dim dWaist As Double = lines.Where(Function(l) Math.Min(l(1), l(3)) > dTop - 1 AndAlso Math.Abs(l(2) - l(0)) > Math.Abs(l(3) - l(1))).Sum(Function(l) Math.Sqrt((l(2) - l(0)) ^ 2 + (l(3) - l(1)) ^ 2))
            Assert.InRange(dWaist, gdBWaistLength - 0.001, gdBWaistLength + 0.001)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The chevron skirt (modSkirtStyles) of one to three tiers: the back is labelled Cut 3, 4 or 5 as the front,
        ''' and its waist line carries the front's copy count (the copies beside the drawn piece).
        ''' </summary>
        <Fact>
        Public Sub ChevronSkirt_TheBackIsCopiedAsOftenAsItsLabelSays()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnSkirts"), frmSkirts)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            Dim iTiers As Integer = udtStyle.NumTiers, dSeam As Double = udtSetting.SeamAll
            Try
                gActiveCAD = frm.CAD1
                udtSetting.SeamAll = 0
                For i As Integer = 1 To 3
                    udtStyle.NumTiers = i
                    frm.CAD1.ClearDrawing()
                    modSkirtStyles.ChevronSkirtFront()
                    Dim lstLabels As New List(Of String)
                    Dim lstCopies As New List(Of Integer)
                    Dim lHandle As Long
                    Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                    While bOK
                        lstLabels.Add(frm.CAD1.GetTextString(lHandle))
                        If frm.CAD1.GetXData(lHandle, XDataGradeRefLine) = XDataNumCopies Then lstCopies.Add(CInt(frm.CAD1.GetXData(lHandle, 4)))
                        bOK = frm.CAD1.NextValid(lHandle)
                    End While
                    ' Front and back: "Cut 3" for one tier, and the drawn piece with 2 copies.
                    Assert.Equal(2, lstLabels.Where(Function(s) s IsNot Nothing AndAlso s.StartsWith("Cut " & (i + 2))).Count())
                    Assert.Equal({i + 1, i + 1}, lstCopies)
                Next
            Finally
                udtStyle.NumTiers = iTiers : udtSetting.SeamAll = dSeam
            End Try
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

    End Class

End Namespace
