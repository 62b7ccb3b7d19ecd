Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>
    ''' The upper-garment drafts as the knit screens draft them: whole closed front and
    ''' back pieces, no circle for an armhole, armhole lengths a body has and that follow the chart.
    ''' </summary>
    <Collection("KnitsLibrary")>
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

        ' The Tops screen opens on the Classic Top, a front with its centre-front line and a back,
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
            Dim dZipperCf As Double = FrontLines().Max(Function(l) Math.Max(l.A.X, l.B.X))
            ' the closure resets (005's rules) in 007's numbers: Shelley takes no Button Placket (007's 5), the Yoga Top's
            ' Mandarin collar takes the Front Zipper (007's 2; 005's 3 is 007's Single Breasted)
            Dim frm = My.MyProject.Forms.frmBlouses
            KnitsStart.ClickOn(UClosureBtns(5))
            PickFromList(frm.lstFNeckStyles, "Shelley")
            AssertClosureDrafted(3, "Single Breasted")
            Assert.True(FrontLines().Max(Function(l) Math.Max(l.A.X, l.B.X)) > dZipperCf + 0.4, "Single Breasted draws its extension past the zipper's centre front")
            PickFromList(frm.lstMainStyles, "Yoga Top")
            frm.tabAll.SelectedTabPage = frm.tabCollar
            Application.DoEvents()
            PickFromList(frm.lstCollarStyles, "Mandarin")
            frm.tabAll.SelectedTabPage = frm.tabStyle
            Application.DoEvents()
            AssertClosureDrafted(2, "Front Zipper")
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ''' <summary>The closure, its text and the visible checked button agree, and the front draft is closed.</summary>
        Private Shared Sub AssertClosureDrafted(iClosure As Integer, sClosure As String)
            Assert.Equal(iClosure, udtStyle.UClosure)
            Assert.Equal(sClosure, udtStyleText.UClosure)
            Assert.Equal(sClosure, UClosureBtns.Single(Function(o) o IsNot Nothing AndAlso o.Visible AndAlso o.Checked).Text)
            AssertClosedOutline(gActiveCAD, udtStyleText.UStyle & " front, " & sClosure, 100, colSeams)
        End Sub

        ' No Closure on the Tops screen drafts the front with a straight hem at centre front and its hem
        ' allowance below it (it took the lap-back hem, slanted to a point on a line down centre front)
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

        ' The Fit Garments screen opens on the Fitting Top, a bodice front and back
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

        ' The Cowl dress picked in the style list opens on the Cowl neckline and drafts the whole cowl front (both halves) and the back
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

        ' A top picked in the Tops screen's list drafts a closed front and back outline (the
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

        ' A dress style picked in the Dresses screen's list drafts a closed front and back, seam
        ' allowances and all (the Raglan's raglan lines ran to the origin, away from its necklines;
        ' the Strapped back had no top edge and the Off Shoulder's front and back necks were open: they took the
        ' children's neckline resets, the Jewel neck their drafts do not draw), with the closure its checked button shows
        ' (the Peplum's reset, and the Tank after it, took the children's Single Breasted, 1: 007 hides its button and
        ' draws no centre front for it)
        <Theory>
        <InlineData("Strapped")>
        <InlineData("Off Shoulder")>
        <InlineData("Peplum,Tank")>
        Public Sub DressStyles_DraftClosedFrontAndBack(sStyles As String)
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnDresses)
            For Each sStyle In sStyles.Split(","c)
                PickFromList(My.MyProject.Forms.frmDresses.lstMainStyles, sStyle)
                Assert.Equal(sStyle, udtStyleText.UStyle)
                ' a Single Breasted front (3), like the Classic Top's, takes no allowance along its centre front
                If udtStyle.UClosure = 3 Then AssertClosedOutline(gActiveCAD, sStyle & " dress front", 100, colSeams)
                AssertClosedPieces(gActiveCAD, sStyle & " dress", If(udtStyle.UClosure = 3, {104}, {100, 104}))
                Assert.Equal(udtStyleText.UClosure, UClosureBtns.Single(Function(o) o IsNot Nothing AndAlso o.Visible AndAlso o.Checked).Text)
            Next
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ''' <summary>The lines on the front's layer (100, or another): each one's colour and ends.</summary>
        Private Shared Function FrontLines(Optional iLayer As Integer = 100) As List(Of (Colour As Integer, A As PointF, B As PointF))
            Dim lstLines As New List(Of (Colour As Integer, A As PointF, B As PointF))
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = iLayer AndAlso gActiveCAD.GetKind(lHandle) = 1 Then
                    Dim r, g, b As Long
                    Dim x0, y0, x1, y1 As Double
                    gActiveCAD.GetColorRGB(lHandle, r, g, b)
                    gActiveCAD.GetPoint(lHandle, 0, x0, y0)
                    gActiveCAD.GetPoint(lHandle, 1, x1, y1)
                    lstLines.Add((Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb(), New PointF(CSng(x0), CSng(y0)), New PointF(CSng(x1), CSng(y1))))
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Return lstLines
        End Function

        ' The Raglan, Ballerina and Asian dresses draft closed pieces with no stray lines on the sample chart and a
        ' larger one (the women's dart reset gave the Raglan and Ballerina a side dart, which the Raglan's raglan
        ' line crossed and the Ballerina's straight side ran through; the Asian's right half, drawn in the text's colour,
        ' took no allowance)
        <Theory>
        <InlineData("Raglan")>
        <InlineData("Ballerina")>
        <InlineData("Asian")>
        Public Sub DressStyles_DraftWithNoStrayLinesOnBothCharts(sStyle As String)
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            Try
                For Each sChart In {"Cameo_Sample_Client_Women", "Jane Doe"}
                    PickChart(sChart)
                    OpenFromHome(Function(w) w.btnDresses)
                    PickFromList(My.MyProject.Forms.frmDresses.lstMainStyles, sStyle)
                    AssertClosedPieces(gActiveCAD, sStyle & " dress, " & sChart, 100, 104)
                    ' the Asian front is drawn round its side dart; the others take no dart, and draw no dart leg
                    Assert.Equal(If(sStyle = "Asian", 1, 0), udtStyle.FDarts)
                    Dim lstLines = FrontLines()
                    If sStyle <> "Asian" Then Assert.DoesNotContain(lstLines, Function(l) l.Colour = colDartLeg.ToArgb())
                    ' the whole fronts (the Raglan's is a half on the fold) take their allowance past the right side too
                    Dim MaxX = Function(c As Color) lstLines.Where(Function(l) l.Colour = c.ToArgb()).Max(Function(l) Math.Max(l.A.X, l.B.X))
                    If sStyle <> "Raglan" Then Assert.True(MaxX(colSeams) > MaxX(colUFront), sStyle & ", " & sChart & ": no allowance past the front's right side")
                Next
            Finally
                PickChart("Cameo_Sample_Client_Women")
            End Try
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Tops' and Dresses' dart buttons show the names of the darts their picks draw, which the summary takes
        ' (front 4-13 and back 3-4 had no caption, 0-2 the children's; 1 is the side bust dart, not "Shoulder
        ' Princess")
        <Fact>
        Public Sub DartButtons_ShowTheDartTheirPicksDraw()
            KnitsStart.LoadWomensChart()
            For Each btn In New Func(Of frmWelcome, Control)() {Function(w) w.btnBlouses, Function(w) w.btnDresses}
                OpenFromHome(btn)
                Assert.Equal({"No Darts", "Side", "French", "Shoulder", "Armscye", "Neckline", "Center Front", "Shoulder Princess",
                    "Armscye Princess", "Panel Styleline", "Blouson", "Neckline Princess", "Princess Panel"},
                    UFDartBtns.Where(Function(o) o IsNot Nothing).Select(Function(o) o.Text))
                Assert.Equal({"No Darts", "Shoulder", "Neckline", "Armscye", "Center Back"},
                    UBDartBtns.Where(Function(o) o IsNot Nothing).Select(Function(o) o.Text))
                ' the torso dart buttons: 0 to 4 darts
                For Each btns In {FTorsoDartBtns, BTorsoDartBtns}
                    Assert.Equal({"0 Darts", "1 Dart", "2 Darts", "3 Darts", "4 Darts"}, btns.Take(5).Select(Function(o) o.Text))
                Next
            Next
            ' on the Classic dress, Side draws its dart's legs to the side seam and Center Front to centre front: each
            ' leg's far end, away from the dart point all legs share
            For Each i In {1, 7}
                KnitsStart.ClickOn(UFDartBtns(i))
                Assert.Equal(UFDartBtns(i).Text, udtStyleText.FDarts)
                Dim lstLines = FrontLines()
                Dim lstLegs = lstLines.Where(Function(l) l.Colour = colDartLeg.ToArgb()).ToList()
                Dim ptDart As PointF = If(lstLegs.All(Function(l) l.A = lstLegs(0).A OrElse l.B = lstLegs(0).A), lstLegs(0).A, lstLegs(0).B)
                Dim lstEnds = lstLegs.Select(Function(l) If(l.A = ptDart, l.B, l.A)).ToList()
                If i = 1 Then
                    Dim dSide As Single = lstLines.Where(Function(l) l.Colour = colUFront.ToArgb()).Min(Function(l) Math.Min(l.A.X, l.B.X))
                    Assert.True(lstEnds.All(Function(p) p.X < dSide + 1), "Side: the legs end off the side seam")
                Else
                    Assert.True(lstEnds.All(Function(p) Math.Abs(p.X) < 0.25), "Center Front: the legs end off centre front")
                End If
            Next
        End Sub

        ' The Asian dress drafts a closed front, its halves on the front's layer, and a closed back
        ' (the front's shoulders, armholes and sides were drawn on the back's layer, across the back)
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

        ' A larger chart picked on the Charts screen gives the Classic Top longer armholes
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

        ' The Dresses' Skirt tab drafts a closed front and back skirt at the length its Mini and Floor buttons give
        ' (the front skirt was a point at the hem, the back slanted, and the length did not change)
        <Fact>
        Public Sub DressSkirtTab_MiniAndFloorDraftClosedSkirtsOfTheirLengths()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnDresses)
            Dim frm = My.MyProject.Forms.frmDresses
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            Dim dLengths As New List(Of Double)
            For Each opt In {frm.optSkirtLength1, frm.optSkirtLength5}
                KnitsStart.ClickOn(opt)
                AssertClosedPieces(gActiveCAD, opt.Text & " dress skirt", lSkirtFront, lSkirtBack)
                ' each piece falls straight from its hips to a hem as wide as they are
                For Each iLayer In {lSkirtFront, lSkirtBack}
                    Dim lstPts = FrontLines(iLayer).SelectMany(Function(l) {l.A, l.B}).ToList()
                    Dim dHem As Single = lstPts.Min(Function(p) p.Y)
                    Dim Width = Function(bHem As Boolean) lstPts.Where(Function(p) (p.Y < dHem + 1) = bHem).Max(Function(p) p.X) - lstPts.Where(Function(p) (p.Y < dHem + 1) = bHem).Min(Function(p) p.X)
                    Assert.True(Math.Abs(Width(True) - Width(False)) < 1, String.Format("{0}: layer {1}'s hem is {2:F2} wide, above it {3:F2}", opt.Text, iLayer, Width(True), Width(False)))
                    If iLayer = lSkirtFront Then dLengths.Add(lstPts.Max(Function(p) p.Y) - dHem - udtSetting.SkirtFinLength)
                Next
            Next
            ' the piece spans the length the box shows and its allowances: as much more for Floor as its length is
            Assert.True(Math.Abs(dLengths(1) - dLengths(0)) < 0.1, "past the length: " & String.Join(", ", dLengths))
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Darts tab shows each front dart button's whole caption in its neighbours' letters, and not 005's own
        ' Asymmetric and Intersecting buttons (8, 9 and 12 showed "Shoulder", "Armscye", "Neckline", the rest
        ' wrapped out of sight; 15 lay over 13 and could be picked)
        <Fact>
        Public Sub DartButtons_ShowTheirWholeCaptionsAndNotThe14And15Of005()
            KnitsStart.LoadWomensChart()
            OpenFromHome(Function(w) w.btnDresses)
            Dim frm = My.MyProject.Forms.frmDresses
            frm.tabAll.SelectedTabPage = frm.tabDarts
            Application.DoEvents()
            For Each btn In UFDartBtns.Where(Function(o) o IsNot Nothing)
                Assert.Equal(UFDartBtns(0).Font, btn.Font)
                Assert.True(TextRenderer.MeasureText(btn.Text, btn.Font).Width < btn.Width - 20, btn.Text & " is wider than its button")
            Next
            Assert.True(UFDartBtns(13).Visible)
            Assert.False(frm.optFDarts14.Visible OrElse frm.optFDarts15.Visible)
        End Sub

        ' The Shoulder dart on the Classic dress drafts a closed front whose shoulder runs to the dart's legs, and a
        ' back whose shoulder matches the front's seam (the front's shoulder ran straight across the dart under
        ' its cap, and the back took that longer shoulder, its armhole a small half circle)
        <Fact>
        Public Sub ShoulderDart_DraftsTheClassicDressFrontAndBackWithTheirArmholes()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnDresses)
            KnitsStart.ClickOn(UFDartBtns(4))
            Assert.Equal(4, udtStyle.FDarts)
            AssertSimplePieces(gActiveCAD, "Classic dress, Shoulder dart", 100, 104)
            AssertArmholeLengths("Classic dress, Shoulder dart")
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The back Shoulder dart on the Classic Top drafts a closed back (its dart length, 3 in 007's fit defaults, never
        ' reached the settings: 005's SetNewFitDefaultsGlobals, which 007 links, copied no BShoulderDartLength, and the legs
        ' ran from the shoulder across the back)
        <Fact>
        Public Sub Tops_BackShoulderDartDraftsAClosedBack()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnBlouses)
            KnitsStart.ClickOn(UBDartBtns(1))
            Assert.Equal(1, udtStyle.BDarts)
            AssertSimplePieces(gActiveCAD, "Classic top, back Shoulder dart", 104)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The back Armscye dart on the Classic Top opens the back armhole at its legs (the armhole ran on whole, a little
        ' outside the legs' ends: 007 took 005's DrawUpperBackArmhole, which draws no back dart, for 013's, which 007's
        ' back dart numbers and its dart drawing, 013's DrawBackShoulderLine, are made for)
        <Fact>
        Public Sub Tops_BackArmscyeDartOpensTheArmholeAtItsLegs()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnBlouses)
            KnitsStart.ClickOn(UBDartBtns(3))
            Assert.Equal("Armscye", udtStyleText.BDarts)
            Dim lstBack = FrontLines(104)
            For Each pt In {gdpLeftBackDt, gdpRightBackDt}
                Dim Near = Function(p As PointF, q As Point2d) Math.Abs(p.X - q.X - gdBackXOffset) + Math.Abs(p.Y - q.Y) < 0.01
                Assert.True(lstBack.Any(Function(l) Math.Abs(l.A.Y - l.B.Y) > 1 AndAlso (Near(l.A, pt) AndAlso Not Near(l.B, gdpBShoulderDtPt) OrElse
                    Near(l.B, pt) AndAlso Not Near(l.A, gdpBShoulderDtPt))), String.Format("no armhole runs from the dart leg at ({0:F2}, {1:F2})", pt.X + gdBackXOffset, pt.Y))
            Next
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The front Armscye dart on the Classic dress opens the armhole between two legs (one leg was drawn:
        ' 007 took 005's children's DrawFrontArmhole, which sets ArmscyeBottom back to ArmscyeTop, for 013's women's)
        <Fact>
        Public Sub Dresses_FrontArmscyeDartOpensTheArmholeBetweenTwoLegs()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            OpenFromHome(Function(w) w.btnDresses)
            KnitsStart.ClickOn(UFDartBtns(5))
            Assert.Equal("Armscye", udtStyleText.FDarts)
            Dim lstLines = FrontLines()
            Dim lstLegs = lstLines.Where(Function(l) l.Colour = colDartLeg.ToArgb()).ToList()
            Dim ptDart As PointF = If(lstLegs.All(Function(l) l.A = lstLegs(0).A OrElse l.B = lstLegs(0).A), lstLegs(0).A, lstLegs(0).B)
            Dim lstEnds = lstLegs.Select(Function(l) If(l.A = ptDart, l.B, l.A)).ToList()
            Assert.True(lstEnds.Any(Function(p) lstEnds.Any(Function(q) Math.Abs(p.X - q.X) + Math.Abs(p.Y - q.Y) > 0.25)), "the legs meet the armhole at one point")
            AssertSimplePieces(gActiveCAD, "Classic dress, Armscye dart", 100)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Classic Top's Single Breasted front takes its hem allowance's foot across under its extension
        ' (it stopped at centre front, a gap below the extension: 005's FinishFrontSeamAllowances read 007's 3 in 005's numbers)
        <Fact>
        Public Sub SingleBreasted_HemAllowanceRunsUnderTheExtension()
            KnitsStart.LoadWomensChart()
            OpenFromHome(Function(w) w.btnBlouses)
            Assert.Equal("Single Breasted", udtStyleText.UClosure)
            Dim lstLines = FrontLines()
            Dim dFoot As Single = lstLines.Min(Function(l) Math.Min(l.A.Y, l.B.Y))
            Dim lstFoot = lstLines.Where(Function(l) Math.Max(l.A.Y, l.B.Y) < dFoot + 0.01).Select(Function(l) (Left:=Math.Min(l.A.X, l.B.X), Right:=Math.Max(l.A.X, l.B.X))).OrderBy(Function(l) l.Left).ToList()
            Dim dReach As Single = lstFoot(0).Right
            For Each l In lstFoot.Skip(1)
                Assert.True(l.Left < dReach + 0.01, String.Format("the hem allowance's foot breaks off from {0:F2} to {1:F2}", dReach, l.Left))
                dReach = Math.Max(dReach, l.Right)
            Next
            Assert.True(dReach > lstLines.Max(Function(l) Math.Max(l.A.X, l.B.X)) - 0.01, "the foot stops at " & dReach)
        End Sub

        ' The Peplum dress drafts the princess seam its front dart button picks (the pattern dispatcher drew the
        ' Armscye Princess peplum whatever the pick): Shoulder Princess and Princess Panel draft other, closed fronts
        <Fact>
        Public Sub PeplumDress_DraftsThePrincessSeamItsDartButtonPicks()
            KnitsStart.LoadWomensChart()
            OpenFromHome(Function(w) w.btnDresses)
            PickFromList(My.MyProject.Forms.frmDresses.lstMainStyles, "Peplum")
            KnitsStart.ClickOn(UFDartBtns(9))
            Dim lstArmscye = FrontLines()
            For Each i In {8, 13}
                KnitsStart.ClickOn(UFDartBtns(i))
                AssertClosedPieces(gActiveCAD, "Peplum dress, " & UFDartBtns(i).Text, 100, 104)
                Assert.False(lstArmscye.SequenceEqual(FrontLines()), UFDartBtns(i).Text & " drafts the Armscye Princess front")
            Next
        End Sub

        ' The Peplum's Princess Panel lays the front's pieces apart from the back's (its side front panels
        ' lay on the back's: PeplumPrincessPanelFront placed them by the back's offset)
        <Fact>
        Public Sub PeplumDress_PrincessPanelFrontAndBackPiecesDoNotOverlap()
            KnitsStart.LoadWomensChart()
            OpenFromHome(Function(w) w.btnDresses)
            PickFromList(My.MyProject.Forms.frmDresses.lstMainStyles, "Peplum")
            KnitsStart.ClickOn(UFDartBtns(13))
            Dim Box = Function(iLayer As Integer)
                          Dim lst = FrontLines(iLayer).SelectMany(Function(l) {l.A, l.B}).ToList()
                          Return RectangleF.FromLTRB(lst.Min(Function(p) p.X), lst.Min(Function(p) p.Y), lst.Max(Function(p) p.X), lst.Max(Function(p) p.Y))
                      End Function
            For Each iFront In {100, 102, 103}
                For Each iBack In {104, 105, 106}
                    Assert.False(Box(iFront).IntersectsWith(Box(iBack)), String.Format("the front's layer {0} lies on the back's {1}", iFront, iBack))
                Next
            Next
        End Sub

        ' The Skirts' Cut On train drafts the Classic skirt's back with the train hem on both halves (the first half took
        ' the plain hem and only the mirrored half the train)
        <Fact>
        Public Sub Skirts_CutOnTrainDraftsTheTrainHemOnBothBackHalves()
            KnitsStart.LoadWomensChart()
            OpenFromHome(Function(w) w.btnSkirts)
            KnitsStart.ClickOn(My.MyProject.Forms.frmSkirts.optTrain1)
            Assert.Equal("Cut On", udtStyleText.TrainStyle)
            Dim lstSides = FrontLines(lSkirtBack).Where(Function(l) l.Colour = colLBack.ToArgb() AndAlso Math.Abs(l.A.X - l.B.X) < 0.01 AndAlso Math.Abs(l.A.Y - l.B.Y) > 1).ToList()
            Dim dHem As Double = lstSides.Min(Function(l) Math.Min(l.A.Y, l.B.Y))
            ' the arcs of the back's outline that end at each side's hem
            Dim lstEnds As New List(Of Double)
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = lSkirtBack AndAlso gActiveCAD.GetKind(lHandle) = 8 Then
                    Dim cx, cy, dRadius, dStart, dSpan As Double
                    gActiveCAD.GetArcData(lHandle, cx, cy, dRadius, dStart, dSpan)
                    For Each dAngle In {dStart, dStart + dSpan}
                        If Math.Abs(cy + dRadius * Math.Sin(dAngle) - dHem) < 0.01 Then lstEnds.Add(cx + dRadius * Math.Cos(dAngle))
                    Next
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            For Each dSide In {lstSides.Min(Function(l) l.A.X), lstSides.Max(Function(l) l.A.X)}
                Assert.True(lstEnds.Any(Function(x) Math.Abs(x - dSide) < 0.01), String.Format("no train hem ends at the side at {0:F2}", dSide))
            Next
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

        ''' <summary>
        ''' The Darted Cap sleeve of the Tops for an arm three inches larger than the sample client's: the armhole is lowered
        ''' until the fit check (005's CalcArmhole) passes, whose sleeve width, moved a fifth of the way toward the hem, holds
        ''' the bicep plus 0.75; the sleeve drafted after it holds that too. The check takes the cap increment off once, as
        ''' the sleeve drafts do.
        ''' </summary>
        <Fact>
        Public Sub TopsDartedCapSleeve_TheArmholeDropsUntilTheDraftedSleeveHoldsTheBicep()
            KnitsStart.LoadWomensChart()
            OpenFromHome(Function(w) w.btnBlouses)
            Dim frm = My.MyProject.Forms.frmBlouses
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            Dim dBicep = udtMeas.Bicep
            Try
                udtMeas.Bicep = dBicep + 3
                PickFromList(frm.lstSleeveStyles, "Darted Cap")
                Assert.True(udtSetting.Armdrop > udtSetting.ArmDropSetting, "the armhole was not lowered")
                Dim dWidth = gdBicepWidth - (gdBicepWidth - If(gdBicepWidth > udtSetting.SleeveHemCir, udtSetting.SleeveHemCir, gdBicepWidth - 2)) / 5
                Assert.True(dWidth >= udtMeas.Bicep + 0.75, "armhole drop " & udtSetting.Armdrop & ": sleeve bicep " & gdBicepWidth & " (" & dWidth & ") for a bicep of " & udtMeas.Bicep)
            Finally
                udtMeas.Bicep = dBicep
            End Try
        End Sub

    End Class

End Namespace
