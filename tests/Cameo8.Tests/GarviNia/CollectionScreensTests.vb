Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' The Deco Skirts, Historic and Ethnic designers' lists and option buttons, picked as a user does on the
    ''' designer opened from the collections page.
    ''' </summary>
    <Collection("Daywear")>
    Public Class CollectionScreensTests

        ''' <summary>The lowest and highest Y of the draft.</summary>
        Private Shared Function Span() As (Low As Double, High As Double)
            Dim lst = DaywearStart.Entities(CAD1)
            Return (lst.Min(Function(e) e.YLL), lst.Max(Function(e) e.YUR))
        End Function

        Private Shared Sub Pick(cmb As DevExpress.XtraEditors.ComboBoxEdit, iSteps As Integer)
            cmb.SelectedIndex = Math.Min(cmb.SelectedIndex + iSteps, cmb.Properties.Items.Count - 1)
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub DecoSkirtsHistoricAndEthnic_AListPickedOrAButtonClickedRedraftsTheStyle()
            DaywearStart.OpenForm("frmCollections")
            DaywearStart.WatchDialogs()
            My.MyProject.Forms.frmCollections.GetStyleName("PMB06", 18)
            Application.DoEvents()
            Dim frmSkirt = My.MyProject.Forms.frmESkirts
            Dim dHem As Double = Span().High
            Pick(frmSkirt.cmbLength, 10)
            Assert.Equal(CInt(CInt(frmSkirt.cmbLength.Text) / udtGlobal.dUnits), CInt(udtSetting.FinLength))
            Assert.True(Span().High > dHem + 5, "Deco Skirts: Length changes no skirt")
            DispatcherTests.ClickOn(frmSkirt.optClosure1)
            Assert.Equal(1, udtStyle.LClosure)
            Assert.Equal("Button Front", udtStyleText.LClosure)
            ' On the Pocket tab a pocket picked is drafted, and its size list sets its size.
            frmSkirt.tabAll.SelectedTabPage = frmSkirt.tabPocket
            Dim iCount As Integer = DaywearStart.EntityCount(CAD1)
            Pick(frmSkirt.cmbPocket1, 2)
            Assert.Equal(frmSkirt.cmbPocket1.SelectedIndex, udtStyle.Pocket1)
            Assert.NotEqual(iCount, DaywearStart.EntityCount(CAD1))
            Pick(frmSkirt.cmbPktWidth1, 2)
            Assert.Equal(CDbl(frmSkirt.cmbPktWidth1.Text) / udtGlobal.dUnits, udtSetting.UPocketWidth)

            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB01", 14)
            Application.DoEvents()
            Dim frmHist = My.MyProject.Forms.frmHistoric
            Dim dLow As Double = Span().Low
            Pick(frmHist.cmbBodiceLength, 10)
            Assert.Equal(CInt(CInt(frmHist.cmbBodiceLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb), CInt(udtSetting.FinLength))
            Assert.True(Span().Low < dLow - 5, "Historic: Bodice Length changes no bodice")
            ' A historic button sets its slot and its caption (the summary's text), and is the only one of its group checked.
            iCount = DaywearStart.EntityCount(CAD1)
            DispatcherTests.ClickOn(frmHist.optBClosure3)
            Assert.Equal(3, udtStyle.BClosure)
            Assert.Equal("Back Placket", udtStyleText.BClosure)
            Assert.Equal({"optBClosure3"}, frmHist.tlpOptions.Controls.OfType(Of DevExpress.XtraEditors.CheckEdit)().
                Where(Function(b) b.Checked AndAlso b.Name.StartsWith("optBClosure")).Select(Function(b) b.Name))
            Assert.NotEqual(iCount, DaywearStart.EntityCount(CAD1))
            ' Skirt Length (the SkirtFinLength it shows, which the undergarments' skirts read).
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB03", 14)
            Application.DoEvents()
            SelectStyle("Petticoat")
            Dim dLength As Double = Span().High - Span().Low
            Pick(frmHist.cmbSkirtLength, 10)
            Assert.Equal(CInt(frmHist.cmbSkirtLength.Text) / udtGlobal.dUnits, udtSetting.SkirtFinLength)
            Assert.True(Span().High - Span().Low > dLength + 5, "Historic: Skirt Length changes no skirt")

            ' Ethnic's Side Seam Drop and Pant Length (the PantsFinLength it shows).
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            SelectStyle("Harem Pants")
            Dim frmEth = My.MyProject.Forms.frmEthnic
            dLength = Span().High - Span().Low
            Pick(frmEth.cmbPantLength, 5)
            Assert.Equal(CInt(frmEth.cmbPantLength.Text) / udtGlobal.dUnits, udtSetting.PantsFinLength)
            Assert.True(Span().High - Span().Low > dLength + 3, "Ethnic: Pant Length changes no pants")
            Pick(frmEth.cmbSsDrop, 2)
            Assert.Equal(CDbl(frmEth.cmbSsDrop.Text) / udtGlobal.dUnits, udtSetting.SsDrop)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The lines and arcs on a layer of the draft, by their extents.</summary>
        Private Shared Function Outline(iLayer As Integer) As List(Of String)
            Return DaywearStart.Entities(CAD1).Where(Function(e) e.Layer = iLayer AndAlso (e.Kind = KIND_LINE Or e.Kind = KIND_ARC)).
                Select(Function(e) String.Format("{0:F2} {1:F2} {2:F2} {3:F2}", e.XLL, e.YLL, e.XUR, e.YUR)).ToList()
        End Function

        ''' <summary>
        ''' Deco Skirts' Flared Hip Yoke: a Hip Ease picked and taken back drafts the first front again (its hem dart
        ''' follows the hip of the ease shown, not that of the draft before).
        ''' </summary>
        <Fact>
        Public Sub DecoSkirts_FlaredHipYokeFrontFollowsTheHipEaseShown()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB06", 18)
            Application.DoEvents()
            SelectStyle("Flared Hip Yoke")
            Dim frm = My.MyProject.Forms.frmESkirts
            Dim lstFirst = Outline(SkirtSideFront)
            Dim iEase As Integer = frm.cmbHipEase.SelectedIndex
            Pick(frm.cmbHipEase, 8)
            Assert.NotEqual(lstFirst, Outline(SkirtSideFront))
            frm.cmbHipEase.SelectedIndex = iEase
            Application.DoEvents()
            Assert.Equal(lstFirst, Outline(SkirtSideFront))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' Deco Skirts' Godet Insert: the centre godet's leg (layer 111) is as long as the front's slot edge it is sewn to.
        ''' </summary>
        <Fact>
        Public Sub DecoSkirts_GodetInsertCentreGodetLegMatchesItsSlot()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB06", 18)
            Application.DoEvents()
            SelectStyle("Godet Insert")
            Dim lstLines = DaywearStart.Entities(CAD1).Where(Function(e) e.Kind = KIND_LINE).ToList()
            Dim dSlot As Double = lstLines.Where(Function(e) e.Layer = SkirtFront AndAlso e.XUR - e.XLL < 0.001 AndAlso e.XLL < -0.01).
                Max(Function(e) e.YUR - e.YLL)
            Dim dLeg As Double = lstLines.Where(Function(e) e.Layer = LAYER_LCFRONT).Max(Function(e) Math.Sqrt((e.XUR - e.XLL) ^ 2 + (e.YUR - e.YLL) ^ 2))
            Assert.InRange(dLeg, dSlot - 0.05, dSlot + 0.05)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        Private Shared Sub SelectStyle(sStyle As String)
            Dim lst = CType(lstMainStyles, ListBox)
            lst.SelectedIndex = lst.FindStringExact(sStyle)
            DispatcherTests.ClickOn(lst)
        End Sub

        ''' <summary>
        ''' A Shoulder Length pick on Historic (no back dart buttons) and on Deco Tops (those of its Women page) sets the
        ''' length with no error box; on Historic after Sheaths the Sheaths buttons are left as they were.
        ''' </summary>
        <Fact>
        Public Sub HistoricAndDecoTops_AShoulderLengthPickSetsTheLength()
            DaywearStart.OpenForm("frmSheaths")
            DaywearStart.WatchDialogs()
            Dim optSheath = UBDartBtns(1)
            Dim bEnabled As Boolean = optSheath.Enabled
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB01", 14)
            Application.DoEvents()
            SelectStyle("14th Cotehardie")
            Dim frmHist = My.MyProject.Forms.frmHistoric
            Pick(frmHist.cmbShoulderLength, 3)
            Assert.Equal(CDbl(frmHist.cmbShoulderLength.Text) / udtGlobal.dUnits, udtSetting.ShoulderLength)
            Assert.Equal(bEnabled, optSheath.Enabled)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))

            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            Dim frmTops = My.MyProject.Forms.frmEDresses
            Pick(frmTops.cmbShoulderLength, 3)
            Assert.Equal(CDbl(frmTops.cmbShoulderLength.Text) / udtGlobal.dUnits, udtSetting.ShoulderLength)
            Assert.False(frmTops.optBDarts1.Enabled)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>Deco Tops' Kimono Yoke with Pleats gives the designer back its pattern component, so the next style drafts its pieces.</summary>
        <Fact>
        Public Sub DecoTops_AfterTheKimonoYokeWithPleatsTheNextStyleDraftsItsPieces()
            DaywearStart.OpenForm("frmCollections")
            DaywearStart.WatchDialogs()
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            SelectStyle("Kimono Yoke with Pleats")
            Assert.Equal(1, giComponentFlag)
            SelectStyle("Scoop and Swoop")
            AssertClosedPieces(CAD1, "Scoop and Swoop after the Kimono Yoke", LAYER_UFRONT, LAYER_UBACK)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' Deco Tops' Scoop and Swoop stores as its back neck length (gdBNeckLength) half its back neckline as drawn: the
        ''' neck curve across centre back (the first back curve with its ends level) and the lines from the neck points to it.
        ''' </summary>
        <Fact>
        Public Sub DecoTops_ScoopAndSwoopStoresHalfItsBackNeckline()
            DaywearStart.OpenForm("frmCollections")
            DaywearStart.WatchDialogs()
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            SelectStyle("Scoop and Swoop")
            Dim dCurve As Double = -1, dLine As Double = 0
            Dim ptEnd As (X As Double, Y As Double)
            For iPass = 1 To 2
                Dim lHandle As Long
                Dim bOK As Boolean = CAD1.FirstValid(lHandle)
                While bOK
                    If CAD1.GetLayer(lHandle) = LAYER_UBACK AndAlso CAD1.GetKind(lHandle) = 8 AndAlso dCurve < 0 Then
                        Dim cx, cy, r, s, sp As Double
                        CAD1.GetArcData(lHandle, cx, cy, r, s, sp)
                        Dim x1 As Double = cx + r * Math.Cos(s + sp), y1 As Double = cy + r * Math.Sin(s + sp)
                        ptEnd = (cx + r * Math.Cos(s), cy + r * Math.Sin(s))
                        If Math.Abs(ptEnd.Y - y1) < 0.01 AndAlso Math.Abs(ptEnd.X - x1) > 1 Then dCurve = r * Math.Abs(sp)
                    ElseIf iPass = 2 AndAlso CAD1.GetLayer(lHandle) = LAYER_UBACK AndAlso CAD1.GetKind(lHandle) = 1 Then
                        Dim x0, y0, x1, y1 As Double
                        CAD1.GetPoint(lHandle, 0, x0, y0)
                        CAD1.GetPoint(lHandle, 1, x1, y1)
                        If Math.Min(Math.Abs(x0 - ptEnd.X) + Math.Abs(y0 - ptEnd.Y), Math.Abs(x1 - ptEnd.X) + Math.Abs(y1 - ptEnd.Y)) < 0.01 Then
                            dLine = Math.Max(dLine, Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2))
                        End If
                    End If
                    bOK = CAD1.NextValid(lHandle)
                End While
            Next
            Assert.True(dCurve > 0 AndAlso dLine > 0, "no back neckline")
            Assert.True(Math.Abs(gdBNeckLength - (dCurve + 2 * dLine) / 2) < 0.02, "back neck length " & gdBNeckLength & ", drawn " & (dCurve + 2 * dLine) / 2)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>Deco Tops' Kimono Yoke with Pleats (a dolman cut on with the bodice): its Sleeve tab redrafts the garment, no Slit sleeve.</summary>
        <Fact>
        Public Sub DecoTops_TheKimonoYokeSleeveTabRedraftsTheGarmentWithNoSlitSleeve()
            DaywearStart.OpenForm("frmCollections")
            DaywearStart.WatchDialogs()
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            SelectStyle("Kimono Yoke with Pleats")
            Dim frm = My.MyProject.Forms.frmEDresses
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            Try
                Assert.False(CAD1.GetLayerHasData(119) Or CAD1.GetLayerHasData(120), "Kimono Yoke with Pleats: a Slit sleeve")
                AssertClosedPieces(CAD1, "Kimono Yoke with Pleats, Sleeve tab", LAYER_UBACK)
            Finally
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' Wearable Art's Crossover 2 and Deco Tops' Flapper with the Dolman armscye: the collections' reset gives the dolman a
        ''' rounded underarm, so each front closes from the wrist to the side waist.
        ''' </summary>
        <Fact>
        Public Sub WearableArtAndDecoTops_TheDolmanArmscyeDraftsClosedFronts()
            DaywearStart.WatchDialogs()
            Dim frm = My.MyProject.Forms.frmEDresses
            For Each t In {("PMB07", 19, "Crossover 2", {200, 201, 202, 203}), ("PMB05", 16, "Flapper", {LAYER_UFRONT})}
                DaywearStart.OpenForm("frmCollections")
                My.MyProject.Forms.frmCollections.GetStyleName(t.Item1, t.Item2)
                Application.DoEvents()
                SelectStyle(t.Item3)
                DispatcherTests.ClickOn(frm.optBodiceStyle2)
                AssertClosedPieces(CAD1, t.Item3 & ", Dolman", t.Item4)
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>Deco Tops' Set In sleeve with the wrist underarm seam (4): the locked length box shows the wrist length the sleeve now takes.</summary>
        <Fact>
        Public Sub DecoTops_TheWristUnderarmSeamShowsTheWristLength()
            DaywearStart.OpenForm("frmCollections")
            DaywearStart.WatchDialogs()
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEDresses
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            Try
                frm.lstSleeveStyles.SelectedIndex = frm.lstSleeveStyles.FindStringExact("Set In")
                DispatcherTests.ClickOn(frm.lstSleeveStyles)
                DispatcherTests.ClickOn(frm.optSlvLength1)
                Assert.NotEqual(udtDefault.SleeveWristLen, udtSetting.SleeveLength)
                DispatcherTests.ClickOn(frm.optUnderarmSeam4)
                Assert.Equal(udtDefault.SleeveWristLen, udtSetting.SleeveLength)
                Assert.Equal(Math.Round(udtDefault.SleeveWristLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString, frm.cmbSleeveLength.Text)
            Finally
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>Historic's Sleeveless Partlet: the back's armhole joins its shoulder to its arm depth.</summary>
        <Fact>
        Public Sub Historic_TheSleevelessPartletDraftsClosedPieces()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB03", 14)
            Application.DoEvents()
            SelectStyle("Sleeveless Partlet")
            AssertClosedPieces(CAD1, "Sleeveless Partlet", LAYER_UBACK)
        End Sub
    End Class
End Namespace
