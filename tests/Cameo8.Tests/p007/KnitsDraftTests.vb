Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>
    ''' The upper-garment drafts as the knit screens draft them (issue 27): whole closed front and
    ''' back pieces, no circle for an armhole, armhole lengths a body has and that follow the chart.
    ''' </summary>
    <Collection("p007")>
    Public Class KnitsDraftTests

        ''' <summary>A garment screen as the welcome screen's button for it opens it.</summary>
        Private Shared Sub OpenFromHome(btn As Func(Of frmWelcome, Control))
            KnitsStart.Start()
            GarmentToolbars("tbHome")
            Application.DoEvents()
            KnitsStart.ClickOn(btn(My.MyProject.Forms.frmWelcome))
        End Sub

        ''' <summary>Picks an entry of one of the screen's lists as the user does: selects it and clicks.</summary>
        Private Shared Sub PickFromList(lst As DevExpress.XtraEditors.BaseListBoxControl, sItem As String)
            lst.SelectedIndex = lst.FindStringExact(sItem)
            KnitsStart.ClickOn(lst)
        End Sub

        ''' <summary>The front and back armhole lengths the draft set lie within a body's.</summary>
        Private Shared Sub AssertArmholeLengths(sDraft As String)
            Assert.True(gdFArmLength > 6 AndAlso gdFArmLength < 13, sDraft & ": front armhole " & gdFArmLength)
            Assert.True(gdBArmLength > 6 AndAlso gdBArmLength < 13, sDraft & ": back armhole " & gdBArmLength)
        End Sub

        ' Job: the Tops screen opens on the Classic Top, a front with its centre-front line and a back,
        ' each with shoulder, armhole, side seam and neckline; a front closure button redrafts the front
        <Fact>
        Public Sub ClassicTop_DraftsClosedFrontAndBackWithTheirArmholes()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnBlouses)
            Assert.Equal("Classic", udtStyleText.UStyle)
            AssertClosedOutline(gActiveCAD, "Classic Top front", 100, colSeams)
            AssertClosedOutline(gActiveCAD, "Classic Top back", 104, colSeams)
            AssertArmholeLengths("Classic Top")
            Dim optZipper = UClosureBtns.Single(Function(o) o IsNot Nothing AndAlso o.Visible AndAlso o.Text = "Front Zipper")
            KnitsStart.ClickOn(optZipper)
            Assert.Equal(2, udtStyle.UClosure)
            AssertClosedOutline(gActiveCAD, "Classic Top front with a front zipper", 100, colSeams)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' Job: No Closure on the Tops screen drafts the front with a straight hem at centre front and its hem
        ' allowance below it (issue 43: it took the lap-back hem, slanted to a point on a line down centre front)
        <Fact>
        Public Sub NoClosure_DraftsAStraightFrontHemWithItsHemAllowance()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnBlouses)
            KnitsStart.ClickOn(UClosureBtns.Single(Function(o) o IsNot Nothing AndAlso o.Visible AndAlso o.Text = "No Closure"))
            Assert.Equal(0, udtStyle.UClosure)
            AssertClosedOutline(gActiveCAD, "Classic Top front with no closure", 100, colSeams)
            ' The lines across the front from centre front: the hem and the allowance's edge, a hem width apart
            Dim lstAcross As New List(Of Double)
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = 100 AndAlso gActiveCAD.GetKind(lHandle) = 1 Then
                    Dim x0, y0, x1, y1 As Double
                    gActiveCAD.GetPoint(lHandle, 0, x0, y0)
                    gActiveCAD.GetPoint(lHandle, 1, x1, y1)
                    If Math.Abs(y0 - y1) < 0.01 AndAlso (Math.Abs(x0) < 0.01 OrElse Math.Abs(x1) < 0.01) Then lstAcross.Add(y0)
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Assert.True(udtSetting.HemWidth > 0)
            Assert.True(lstAcross.Any(Function(y) lstAcross.Any(Function(y2) Math.Abs(Math.Abs(y - y2) - udtSetting.HemWidth) < 0.01)),
                "lines across the front from centre front at " & String.Join(", ", lstAcross.Select(Function(y) y.ToString("F2"))))
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' Job: the Fit Garments screen opens on the Fitting Top, a bodice front and back
        <Fact>
        Public Sub FittingTop_DraftsClosedFrontAndBackWithTheirArmholes()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnFitGarments)
            Assert.Equal("Fitting Top", udtStyleText.UStyle)
            AssertClosedOutline(gActiveCAD, "Fitting Top front", 100, colSeams)
            AssertClosedOutline(gActiveCAD, "Fitting Top back", 104, colSeams)
            AssertArmholeLengths("Fitting Top")
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' Job: the Cowl dress picked in the style list opens on the Cowl neckline and drafts the whole cowl front (both halves) and the back
        <Fact>
        Public Sub CowlDress_DraftsClosedFrontAndBackWithTheirArmholes()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnDresses)
            Dim frm = My.MyProject.Forms.frmDresses
            PickFromList(frm.lstMainStyles, "Cowl")
            Assert.Equal("Cowl", udtStyleText.UStyle)
            Assert.Equal("Cowl", udtStyleText.FNeckline)
            Assert.Equal("Cowl", frm.lstFNeckStyles.Text)
            AssertClosedOutline(gActiveCAD, "Cowl dress front", 100, colSeams)
            AssertClosedOutline(gActiveCAD, "Cowl dress back", 104, colSeams)
            AssertArmholeLengths("Cowl dress")
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' Job: a top picked in the Tops screen's list drafts a closed front and back outline (issue 43: the
        ' cut-on-sleeve fronts drew their shoulder, sleeve and side on the back's layer)
        <Theory>
        <InlineData("Oversized")>
        <InlineData("Caftan")>
        <InlineData("Handkerchief")>
        <InlineData("Pleated Tunic")>
        Public Sub TopStyles_DraftClosedFrontAndBack(sStyle As String)
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnBlouses)
            PickFromList(My.MyProject.Forms.frmBlouses.lstMainStyles, sStyle)
            Assert.Equal(sStyle, udtStyleText.UStyle)
            AssertClosedOutline(gActiveCAD, sStyle & " front", 100, colSeams)
            AssertClosedOutline(gActiveCAD, sStyle & " back", 104, colSeams)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' Job: a dress style picked in the Dresses screen's list drafts a closed front and back, seam
        ' allowances and all (issue 43: the Raglan's raglan lines ran to the origin, away from its necklines;
        ' the Strapped back had no top edge and the Off Shoulder's front and back necks were open: they took the
        ' children's neckline resets, the Jewel neck their drafts do not draw)
        <Theory>
        <InlineData("Raglan")>
        <InlineData("Strapped")>
        <InlineData("Off Shoulder")>
        Public Sub DressStyles_DraftClosedFrontAndBack(sStyle As String)
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnDresses)
            PickFromList(My.MyProject.Forms.frmDresses.lstMainStyles, sStyle)
            Assert.Equal(sStyle, udtStyleText.UStyle)
            AssertClosedPieces(gActiveCAD, sStyle & " dress", 100, 104)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' Job: the Asian dress drafts a closed front, its halves on the front's layer, and a closed back (issue 43:
        ' the front's shoulders, armholes and sides were drawn on the back's layer, across the back)
        <Fact>
        Public Sub AsianDress_DraftsItsFrontOnItsOwnLayerAndAClosedBack()
            KnitsStart.LoadWomensChart()
            OpenFromHome(Function(w) w.btnDresses)
            PickFromList(My.MyProject.Forms.frmDresses.lstMainStyles, "Asian")
            AssertClosedOutline(gActiveCAD, "Asian dress back", 104, colSeams)
            ' the front's side seam runs round its side dart, which the women's dart reset gives the dress (the
            ' children's gave No Darts and left the side open at the dart)
            Assert.Equal(1, udtStyle.FDarts)
            AssertClosedOutline(gActiveCAD, "Asian dress front", 100, colSeams)
            ' the mirrored right half's armhole is on the front's layer too
            Dim iArcs As Integer = 0
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = 100 AndAlso gActiveCAD.GetKind(lHandle) = 8 Then
                    Dim cx, cy, dRadius, dStart, dSpan As Double
                    gActiveCAD.GetArcData(lHandle, cx, cy, dRadius, dStart, dSpan)
                    If cx + dRadius * Math.Cos(dStart) > 0 OrElse cx + dRadius * Math.Cos(dStart + dSpan) > 0 Then iArcs += 1
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Assert.True(iArcs >= 1, "no arc of the right front half on the front's layer")
        End Sub

        ' Job: a larger chart picked on the Charts screen gives the Classic Top longer armholes
        <Fact>
        Public Sub ArmholeLengths_FollowTheChartPickedOnTheChartsScreen()
            KnitsStart.LoadWomensChart()
            OpenFromHome(Function(w) w.btnBlouses)
            Dim dFront As Double = gdFArmLength, dBack As Double = gdBArmLength
            Try
                PickChart("Jane Doe")
                Assert.Equal(38.0, udtMeas.ChestCir)
                OpenFromHome(Function(w) w.btnBlouses)
                AssertClosedOutline(gActiveCAD, "Classic Top, chest 38, back", 104, colSeams)
                AssertArmholeLengths("Classic Top, chest 38")
                Assert.True(gdFArmLength > dFront, gdFArmLength & " after " & dFront)
                Assert.True(gdBArmLength > dBack, gdBArmLength & " after " & dBack)
            Finally
                PickChart("Cameo_Sample_Client_Women")
            End Try
        End Sub

        ''' <summary>Charts on the toolbar, the chart picked in the list, Open, Done.</summary>
        Private Shared Sub PickChart(sChart As String)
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
