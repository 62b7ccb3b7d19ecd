Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' The upper-garment drafts as the screens draft them: whole closed pieces, no
    ''' circle for an armhole, armhole lengths a body has and that follow the chart.
    ''' </summary>
    <Collection("Daywear")>
    Public Class UpperGarmentDraftTests

        ''' <summary>Opens a garment screen through the home screen's button for it.</summary>
        Private Shared Sub OpenFromHome(btn As Func(Of frmWelcome, Control))
            DaywearStart.OpenForm("frmWelcome")
            CType(btn(My.MyProject.Forms.frmWelcome), DevExpress.XtraEditors.SimpleButton).PerformClick()
            Application.DoEvents()
        End Sub

        ''' <summary>The front and back armhole lengths the draft set lie within a body's.</summary>
        Private Shared Sub AssertArmholeLengths(sDraft As String)
            Assert.True(gdFArmLength > 6 AndAlso gdFArmLength < 13, sDraft & ": front armhole " & gdFArmLength)
            Assert.True(gdBArmLength > 6 AndAlso gdBArmLength < 13, sDraft & ": back armhole " & gdBArmLength)
        End Sub

        <Fact>
        Public Sub ClassicTopsJacketsAndSheaths_DraftClosedFrontAndBackWithTheirArmholes()
            For Each pair In {Tuple.Create("Tops", New Func(Of frmWelcome, Control)(Function(w) w.btnBlouses)),
                              Tuple.Create("Jackets", New Func(Of frmWelcome, Control)(Function(w) w.btnJackets)),
                              Tuple.Create("Sheaths", New Func(Of frmWelcome, Control)(Function(w) w.btnToddlers))}
                OpenFromHome(pair.Item2)
                Assert.Equal("Classic", udtStyleText.UStyle)
                AssertClosedPieces(CAD1, pair.Item1 & " Classic", LAYER_UFRONT, LAYER_UBACK)
                AssertArmholeLengths(pair.Item1 & " Classic")
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub PrincessTop_DraftsItsFourPanelsClosed()
            OpenFromHome(Function(w) w.btnBlouses)
            Dim frm = My.MyProject.Forms.frmBlouses
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Princess")
            DispatcherTests.ClickOn(frm.lstMainStyles)
            Assert.Equal("Princess", udtStyleText.UStyle)
            AssertClosedPieces(CAD1, "Tops Princess", LAYER_UFRONT, LAYER_USFRONT, LAYER_UBACK, LAYER_USBACK)
            AssertArmholeLengths("Tops Princess")
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub WearableArtAndDecoSkirts_DraftTheirFirstStyleAsClosedPieces()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB07", 19)
            Application.DoEvents()
            ' The colour-block front is drafted whole on the first block's layer, the two backs apart.
            AssertClosedPieces(CAD1, "Wearable Art " & udtStyleText.UStyle, 200, LAYER_UBACK, LAYER_USBACK)
            AssertArmholeLengths("Wearable Art " & udtStyleText.UStyle)
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB06", 18)
            Application.DoEvents()
            Assert.Equal("Double U Yoke", udtStyleText.LStyle)
            AssertClosedPieces(CAD1, "Double U Yoke", SkirtFront, SkirtSideFront, LAYER_LCFRONT, SkirtBack)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub OneShoulderSheath_DraftsItsWholeFrontClosed()
            OpenFromHome(Function(w) w.btnToddlers)
            DispatcherTests.PickStyle(My.MyProject.Forms.frmSheaths, "One Shoulder")
            AssertClosedPieces(CAD1, "Sheaths One Shoulder", LAYER_UFRONT, LAYER_UBACK)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub YokedSheath_PickedFromTheListAndItsYokeChoicesDraftClosedPieces()
            OpenFromHome(Function(w) w.btnToddlers)
            Dim frm = My.MyProject.Forms.frmSheaths
            DispatcherTests.PickStyle(frm, "Yoked")
            AssertClosedPieces(CAD1, "Sheaths Yoked", LAYER_UFRONT, LAYER_UBACK)
            DispatcherTests.ClickOn(frm.chkFYoke)
            ' For the Yoked style the front yoke brings the back yoke with it (EnableFrontYokes).
            Assert.True(udtStyle.FYoke AndAlso udtStyle.BYoke AndAlso frm.chkBYoke.Checked)
            AssertClosedPieces(CAD1, "Sheaths Yoked, front yoke", LAYER_UFRONT, LAYER_YOKE_FRONT, LAYER_UBACK, LAYER_YOKE_BACK)
            ' The curved yoke button gives the body the yoke's curve
            DispatcherTests.ClickOn(frm.optYokeStyle2)
            Assert.Equal(2, udtStyle.YokeStyle)
            AssertClosedPieces(CAD1, "Sheaths Yoked, armscye yoke, curved", LAYER_UFRONT, LAYER_YOKE_FRONT, LAYER_UBACK, LAYER_YOKE_BACK)
            ' The neckline and tuxedo seams draft their own yokes
            DispatcherTests.ClickOn(frm.optYokeSeam4)
            AssertClosedPieces(CAD1, "Sheaths Yoked, neckline yoke", LAYER_UFRONT, LAYER_YOKE_FRONT, LAYER_YOKE_BACK)
            ' The back's allowance at its sloped yoke seam stops short of the centre back's (left alone).
            AssertClosedOutline(CAD1, "Sheaths Yoked, neckline yoke back", LAYER_UBACK, colSeams)
            DispatcherTests.ClickOn(frm.optYokeSeam5)
            AssertClosedPieces(CAD1, "Sheaths Yoked, tuxedo yoke", LAYER_UFRONT, LAYER_YOKE_FRONT, LAYER_UBACK, LAYER_YOKE_BACK)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The Yoked sheath's neckline yoke front lies in line with the front: within the front's width, its centre front where the front's is.</summary>
        <Fact>
        Public Sub YokedSheath_TheNecklineYokeFrontLiesInLineWithTheFront()
            OpenFromHome(Function(w) w.btnToddlers)
            Dim frm = My.MyProject.Forms.frmSheaths
            DispatcherTests.PickStyle(frm, "Yoked")
            DispatcherTests.ClickOn(frm.chkFYoke)
            DispatcherTests.ClickOn(frm.optYokeSeam4)
            Dim ents = DaywearStart.Entities(CAD1)
            Dim span = Function(l As Integer) (ents.Where(Function(e) e.Layer = l).Min(Function(e) e.XLL), ents.Where(Function(e) e.Layer = l).Max(Function(e) e.XUR))
            Dim f = span(LAYER_UFRONT), y = span(LAYER_YOKE_FRONT)
            Assert.True(y.Item1 >= f.Item1 AndAlso Math.Abs(y.Item2 - f.Item2) < 1, "front yoke " & y.ToString() & ", front " & f.ToString())
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub PeasantSheath_TakesTheStraightHemAndDraftsAClosedFront()
            OpenFromHome(Function(w) w.btnToddlers)
            DispatcherTests.PickStyle(My.MyProject.Forms.frmSheaths, "Peasant")
            Assert.Equal(1, udtStyle.HemShape)
            Assert.True(HemShapeBtns(1).Checked, "Straight hem button")
            AssertClosedPieces(CAD1, "Sheaths Peasant", LAYER_UFRONT)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub SheathLengthButton_RedraftsTheSheathAtThatLength()
            OpenFromHome(Function(w) w.btnToddlers)
            Dim frm = My.MyProject.Forms.frmSheaths
            Dim dKnee As Double = DaywearStart.Entities(CAD1).Where(Function(x) x.Layer = LAYER_UFRONT).Min(Function(x) x.YLL)
            DispatcherTests.ClickOn(frm.optSheathLength2)
            Dim dMini As Double = DaywearStart.Entities(CAD1).Where(Function(x) x.Layer = LAYER_UFRONT).Min(Function(x) x.YLL)
            Assert.Equal("Mini", udtStyleText.SheathLenOption)
            Assert.True(dMini > dKnee + 1, "Mini hem at " & dMini & ", knee at " & dKnee)
            AssertClosedPieces(CAD1, "Sheaths Classic, Mini", LAYER_UFRONT, LAYER_UBACK)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub DressSkirtTab_TheSkirtPickedIsDraftedOnTheSkirtLayers()
            OpenFromHome(Function(w) w.btnDresses)
            Dim frm = My.MyProject.Forms.frmDresses
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            Try
                For Each sSkirt In {"Knife Pleats", "Gored"}
                    frm.lstSkirtStyles.SelectedIndex = frm.lstSkirtStyles.FindStringExact(sSkirt)
                    DispatcherTests.ClickOn(frm.lstSkirtStyles)
                    Assert.Equal(sSkirt, udtStyleText.LStyle)
                    ' Every line and curve stands on a piece's layer (the skirt tab's pieces on GetLayer's lower layers).
                    Assert.DoesNotContain(DaywearStart.Entities(CAD1), Function(e) e.Layer < 0)
                Next
                AssertClosedPieces(CAD1, "Dress skirt Gored", SkirtFront, SkirtBack)
                ' Gored after Knife Pleats: layer 109 is the Skirt Center Front gore, one of the three front gores
                ' across the front waist, so its level lines (waist, hem, allowance) are narrower than the whole front waist.
                Dim lstGore = DaywearStart.Entities(CAD1).Where(Function(e) e.Layer = 109 AndAlso e.Kind = KIND_LINE AndAlso e.YUR - e.YLL < 0.01).ToList()
                Dim dWidth As Double = lstGore.Max(Function(e) e.XUR - e.XLL)
                Assert.True(dWidth > 0 AndAlso dWidth < gdFStWaistLen, "centre front gore " & dWidth & " wide, front waist " & gdFStWaistLen)
            Finally
                frm.tabAll.SelectedTabPage = frm.tabStyle
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub ArmholeLengths_FollowTheChartPickedOnTheChartsScreen()
            OpenFromHome(Function(w) w.btnBlouses)
            Dim dFront As Double = gdFArmLength, dBack As Double = gdBArmLength
            Try
                PickChart("Jane Doe")
                Assert.Equal(38.0, udtMeas.ChestCir)
                OpenFromHome(Function(w) w.btnBlouses)
                AssertClosedPieces(CAD1, "Tops Classic, chest 38", LAYER_UFRONT, LAYER_UBACK)
                AssertArmholeLengths("Tops Classic, chest 38")
                Assert.True(gdFArmLength > dFront, gdFArmLength & " after " & dFront)
                Assert.True(gdBArmLength > dBack, gdBArmLength & " after " & dBack)
            Finally
                PickChart("Cameo_Sample_Client_Women")
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' The Tie Top dress greys out the Drop Waist, not the Waist Length: the length stays Waist Length (1), not
        ''' the Midriff Waist (2) that drafts midriff pieces, so the Classic picked after it drafts no midriff either.
        ''' </summary>
        <Fact>
        Public Sub ClassicDressAfterTheTieTop_DraftsNoMidriff()
            OpenFromHome(Function(w) w.btnDresses)
            Dim frm = My.MyProject.Forms.frmDresses
            DispatcherTests.PickStyle(frm, "Tie Top")
            Assert.True(frm.optBodLength1.Enabled AndAlso Not frm.optBodLength4.Enabled)
            DispatcherTests.PickStyle(frm, "Classic")
            Assert.Equal(1, udtStyle.ULength)
            Assert.DoesNotContain(DispatcherTests.PieceLabels(), Function(s) s.Contains("Midriff"))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' The Off Shoulder collar (004's DrawCollar, style 15) is drafted whole: neck and arm tops of both sides, with
        ''' the marks of both halves. Its centre front is no mirror line, so the band is not doubled again; it is cut once.
        ''' </summary>
        <Fact>
        Public Sub OffShoulderCollar_TheWholeBandIsNoHalfToMirror()
            OpenFromHome(Function(w) w.btnBlouses)
            Dim sCollar As String = udtStyleText.CollarStyle
            giComponentFlag = 2
            Try
                udtStyleText.CollarStyle = "Off Shoulder"
                GetCollarTag()
                Assert.Equal(15, udtStyle.CollarStyle)
                UpdateStyle()
                Application.DoEvents()
                Dim lstCollar = DaywearStart.Entities(CAD1).Where(Function(e) e.Layer = 116 AndAlso e.Kind = KIND_LINE AndAlso e.YUR - e.YLL < 0.001).ToList()
                Dim dWidth As Double = (gdFNeckLength + gdBNeckLength + gdFArmTop + gdBArmTop) * 2
                Assert.Contains(lstCollar, Function(e) Math.Abs(e.XLL) < 0.001 AndAlso Math.Abs(e.XUR - dWidth) < 0.001)
                Assert.False(CheckForMirrorLine(116), "the whole Off Shoulder collar has a mirror line at x " & gdpP0.X)
                Assert.True(CheckForDoNotCopy(116), "the Off Shoulder collar is not cut once")
            Finally
                giComponentFlag = 1
                udtStyleText.CollarStyle = sCollar
                GetCollarTag()
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>Charts on the toolbar, the chart picked in the list, Open, Done.</summary>
        Private Shared Sub PickChart(sChart As String)
            If Not My.MyProject.Forms.frmMeasure.Visible Then My.MyProject.Forms.frmMeasure.Dispose()
            GarmentToolbars("tbCharts")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmMeasure
            frm.lstCharts.SelectedItem = sChart
            frm.btnOpen.PerformClick()
            frm.btnDone.PerformClick()
            Application.DoEvents()
            Assert.Equal(sChart, udtMeas.ChartName)
        End Sub

    End Class

End Namespace
