Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' Show Overlay on the Jumpsuits and the Skirts (the slopers modSloperStyles.3 places by enumGarmentTypes), and
    ''' the Skirts opened after another screen.
    ''' </summary>
    <Collection("Daywear")>
    Public Class SkirtsOverlayTests

        Private Const LAYER_SLOPER_FRONT As Integer = 197
        Private Const LAYER_SLOPER_BACK As Integer = 198

        <Fact>
        Public Sub ShowOverlay_TheJumpsuitsPantsAndTheSkirtsBackSloperLieOnTheirPieces()
            For Each sForm In {"frmJumpsuits", "frmSkirts"}
                DaywearStart.OpenForm(sForm)
                Dim tb = If(sForm = "frmSkirts", My.MyProject.Forms.frmSkirts.tbSloper, My.MyProject.Forms.frmJumpsuits.tbSloper)
                tb.PerformClick()
                Application.DoEvents()
                Try
                    Dim front = SheathOptionTests.Drawn(LAYER_SLOPER_FRONT)
                    Dim back = SheathOptionTests.Drawn(LAYER_SLOPER_BACK)
                    ' The skirt sloper within the skirt, the pants sloper below the jumpsuit's waist (Y 0), each back on its back.
                    Assert.True(front.Max(Function(e) e.Bottom) < If(sForm = "frmSkirts", SheathOptionTests.Drawn(SkirtBack).Max(Function(e) e.Bottom), 0.5F), sForm & ": the sloper lies above its piece")
                    Assert.True(back.Min(Function(e) e.Top) > SheathOptionTests.Drawn(If(sForm = "frmSkirts", SkirtBack, LAYER_UBACK)).Min(Function(e) e.Top) - 3, sForm & ": the back sloper lies below the back")
                Finally
                    If udtGlobal.ShowSloper Then tb.PerformClick()
                    Application.DoEvents()
                End Try
            Next
        End Sub

        ''' <summary>The Jumpsuits' pants sloper: the back has its waist line as the front has.</summary>
        <Fact>
        Public Sub ShowOverlay_TheJumpsuitsBackPantsSloperHasItsWaistLine()
            DaywearStart.OpenForm("frmJumpsuits")
            Dim tb = My.MyProject.Forms.frmJumpsuits.tbSloper
            tb.PerformClick()
            Application.DoEvents()
            Try
                Dim back = SheathOptionTests.Drawn(LAYER_SLOPER_BACK)
                ' The waist line runs across from centre back to the side waist, level with the tops of its seams.
                Dim dWaist As Single = back.Where(Function(e) e.Width < 1).Max(Function(e) e.Bottom)
                Assert.True(back.Any(Function(e) e.Height < 0.01 AndAlso e.Width > 3 AndAlso e.Bottom > dWaist - 0.01), "the back sloper has no waist line")
            Finally
                If udtGlobal.ShowSloper Then tb.PerformClick()
                Application.DoEvents()
            End Try
        End Sub

        <Fact>
        Public Sub Skirts_AfterTopsTheBacksHemAllowanceEndsAtCentreBack()
            For Each btn In {My.MyProject.Forms.frmWelcome.btnBlouses, My.MyProject.Forms.frmWelcome.btnSkirts}
                DaywearStart.OpenForm("frmWelcome")
                btn.PerformClick()
                Application.DoEvents()
            Next
            ' No line of the back runs past its centre back seam (its leftmost upright).
            Dim back = SheathOptionTests.Drawn(SkirtBack)
            Dim dCb As Single = back.Where(Function(e) e.Width = 0).Min(Function(e) e.Left)
            Dim dAllowance As Single = back.Where(Function(e) e.Height = 0 AndAlso e.Width > 1).Min(Function(e) e.Left)
            Assert.True(dAllowance >= dCb - 0.01, String.Format("the hem allowance runs {0:F3} past centre back", dCb - dAllowance))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The lines of a layer, each as its two ends (x0, y0, x1, y1).</summary>
        Private Shared Function LayerLines(iLayer As Integer) As List(Of Double())
            Dim lst As New List(Of Double())
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = iLayer AndAlso gActiveCAD.GetKind(lHandle) = KIND_LINE Then
                    Dim x0, y0, x1, y1 As Double
                    gActiveCAD.GetPoint(lHandle, 0, x0, y0)
                    gActiveCAD.GetPoint(lHandle, 1, x1, y1)
                    lst.Add({x0, y0, x1, y1})
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Return lst
        End Function

        ''' <summary>
        ''' The Dresses' Box Pleats skirt (the flared pleated skirt of modSkirtsFlared) picked on the Skirt tab: the back's
        ''' waist seam, centre back to the dart and on from the pleat to the side, measures the back waist.
        ''' </summary>
        <Fact>
        Public Sub FlaredPleatedSkirtBack_TheWaistSeamMeasuresTheBackWaist()
            DaywearStart.OpenForm("frmDresses")
            Dim frm = My.MyProject.Forms.frmDresses
            Dim dSeam As Double = udtSetting.SeamAll
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            Try
                frm.cmbSeams.SelectedIndex = frm.cmbSeams.Properties.Items.IndexOf(0.0)
                Application.DoEvents()
                frm.lstSkirtStyles.SelectedIndex = frm.lstSkirtStyles.FindStringExact("Box Pleats")
                Assert.Equal("Box Pleats", frm.lstSkirtStyles.Text)
                DispatcherTests.ClickOn(frm.lstSkirtStyles)
                Assert.Equal("Box Pleats", udtStyleText.LStyle)
                ' The waist seam is the lines across the top of the piece, level with the centre back waist (the top of the
                ' leftmost line) or above it; the dart legs and the pleat reach down from it.
                Dim lines = LayerLines(SkirtBack)
                Dim dCb As Double = lines.Min(Function(l) Math.Min(l(0), l(2)))
                Dim dTop As Double = lines.Where(Function(l) Math.Min(l(0), l(2)) = dCb).Max(Function(l) Math.Max(l(1), l(3)))
                Dim dWaist As Double = lines.Where(Function(l) Math.Min(l(1), l(3)) > dTop - 1 AndAlso Math.Abs(l(2) - l(0)) > Math.Abs(l(3) - l(1))).Sum(Function(l) Math.Sqrt((l(2) - l(0)) ^ 2 + (l(3) - l(1)) ^ 2))
                Assert.InRange(dWaist, gdBWaistLength - 0.001, gdBWaistLength + 0.001)
            Finally
                udtSetting.SeamAll = dSeam
                frm.tabAll.SelectedTabPage = frm.tabStyle
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' The chevron skirt (modSkirtStyles) of one to three tiers: the back is labelled Cut 3, 4 or 5 as the front,
        ''' and its waist line carries the front's copy count (the copies beside the drawn piece).
        ''' </summary>
        <Fact>
        Public Sub ChevronSkirt_TheBackIsCopiedAsOftenAsItsLabelSays()
            DaywearStart.OpenForm("frmSkirts")
            Dim iTiers As Integer = udtStyle.NumTiers, dSeam As Double = udtSetting.SeamAll
            Try
                udtSetting.SeamAll = 0
                For i As Integer = 1 To 3
                    udtStyle.NumTiers = i
                    gActiveCAD.ClearDrawing()
                    modSkirtStyles.ChevronSkirtFront()
                    Dim lstLabels As New List(Of String)
                    Dim lstCopies As New List(Of Integer)
                    Dim lHandle As Long
                    Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
                    While bOK
                        lstLabels.Add(gActiveCAD.GetTextString(lHandle))
                        If gActiveCAD.GetXData(lHandle, XDataGradeRefLine) = XDataNumCopies Then lstCopies.Add(CInt(gActiveCAD.GetXData(lHandle, 4)))
                        bOK = gActiveCAD.NextValid(lHandle)
                    End While
                    ' Front and back: "Cut 3" for one tier, and the drawn piece with 2 copies.
                    Assert.Equal(2, lstLabels.Where(Function(s) s IsNot Nothing AndAlso s.StartsWith("Cut " & (i + 2))).Count())
                    Assert.Equal({i + 1, i + 1}, lstCopies)
                Next
            Finally
                udtStyle.NumTiers = iTiers : udtSetting.SeamAll = dSeam
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' Deco Tops' (PMB05) Flapper with the Chevron skirt of one to three tiers (modDecoDressSkirts): the skirt back is
        ''' labelled Cut 3, 4 or 5 as the front, and its waist line carries the front's copy count.
        ''' </summary>
        <Fact>
        Public Sub DecoTopsChevronSkirt_TheBackIsCopiedAsOftenAsItsLabelSays()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEDresses
            frm.lstStyles.SelectedIndex = frm.lstStyles.FindStringExact("Flapper")
            DispatcherTests.ClickOn(frm.lstStyles)
            frm.lstSkirtStyle.SelectedIndex = frm.lstSkirtStyle.FindStringExact("Chevron")
            Assert.Equal("Chevron", frm.lstSkirtStyle.Text)
            DispatcherTests.ClickOn(frm.lstSkirtStyle)
            Assert.Equal("Chevron", udtStyleText.LStyle)
            For Each opt In {frm.optTiers1, frm.optTiers2, frm.optTiers3}
                DispatcherTests.ClickOn(opt)
                Dim i As Integer = udtStyle.NumTiers
                Dim lstLabels As New List(Of String)
                Dim lstCopies As New List(Of Integer)
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    lstLabels.Add(frm.CAD1.GetTextString(lHandle))
                    If frm.CAD1.GetXData(lHandle, XDataGradeRefLine) = XDataNumCopies Then lstCopies.Add(CInt(frm.CAD1.GetXData(lHandle, 4)))
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                ' Front and back: "Cut 3" for one tier, and every copy count stored on them the drawn piece's 2 copies.
                Assert.Equal(2, lstLabels.Where(Function(s) s IsNot Nothing AndAlso s.StartsWith("Cut " & (i + 2))).Count())
                Assert.Equal({i + 1}, lstCopies.Distinct())
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
