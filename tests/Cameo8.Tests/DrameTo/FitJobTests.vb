Imports Xunit

Namespace Global.DrameTo.Tests

    ''' <summary>One test per job of Fit Garments, through the program's own code, from its start.</summary>
    <Collection("DrameTo")>
    Public Class FitJobTests

        <Fact>
        Public Sub Start_RunsInEvaluationModeWithTheSampleWomenChart()
            FitStart.Start()
            Assert.False(gbRetailMode)
            Assert.Equal("Cameo v8 Fit Garments - Evaluation", udtGlobal.ProgramTitle)
            Assert.Equal("Cameo_Sample_Client_Women", udtMeas.WomensChartName)
            Assert.StartsWith("Chart: Cameo_Sample_Client_", My.MyProject.Forms.frmMain.sbChartName.Caption)
            Assert.Equal(11, udtGlobal.CameoModule)
        End Sub

        <Theory>
        <InlineData(0, "frmWSlopers", 13)>
        <InlineData(1, "frmMSlopers", 6)>
        <InlineData(2, "frmCSlopers", 9)>
        Public Sub FitGarments_OpensTheSloperScreenOfTheChartsBodyType(iBodyType As Integer, sForm As String, iStyles As Integer)
            Dim frm = FitStart.OpenSloperScreen(iBodyType)
            Assert.Equal(sForm, frm.Name)
            Assert.True(frm.Visible)
            Assert.Equal(sForm, gsFormFlag)
            Assert.Equal(iStyles, lstMainStyles.ItemCount)
            Assert.Same(CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl), gActiveCAD)
            ' the first sloper of the body type is drafted at once
            Assert.Equal(GetSloperStyles(iBodyType)(0), udtStyleText.UStyle)
            Assert.True(FitStart.EntityCount(gActiveCAD) > 0)
            Assert.Empty(FitStart.Boxes)
        End Sub

        <Theory>
        <InlineData(0, "Sheath")> <InlineData(0, "Dress")> <InlineData(0, "Princess Sheath")> <InlineData(0, "Strapless Sheath")>
        <InlineData(0, "Slacks")> <InlineData(0, "Skirt")> <InlineData(0, "Knit Sheath")> <InlineData(0, "Knit Pants")>
        <InlineData(0, "Knit Skirt")> <InlineData(0, "Leotard")> <InlineData(0, "Bodysuit")> <InlineData(0, "Bra")> <InlineData(0, "Corset")>
        <InlineData(1, "Shirt")> <InlineData(1, "Slacks")> <InlineData(1, "Knit Shirt")> <InlineData(1, "Knit Pants")>
        <InlineData(1, "Leotard")> <InlineData(1, "Jumpsuit")>
        <InlineData(2, "Top")> <InlineData(2, "Dress")> <InlineData(2, "Skirt")> <InlineData(2, "Slacks")> <InlineData(2, "Knit Shirt")>
        <InlineData(2, "Knit Pants")> <InlineData(2, "Knit Skirt")> <InlineData(2, "Leotard")> <InlineData(2, "Bodysuit")>
        Public Sub StyleList_DraftsTheSloperIntoCAD1(iBodyType As Integer, sStyle As String)
            If gsFormFlag <> {"frmWSlopers", "frmMSlopers", "frmCSlopers"}(iBodyType) Then FitStart.OpenSloperScreen(iBodyType)
            gActiveCAD.ClearDrawing()
            FitStart.Boxes.Clear()
            FitStart.PickStyle(sStyle)
            Assert.Equal(sStyle, udtStyleText.UStyle)
            Assert.Equal("Style Name: " & sStyle, My.MyProject.Forms.frmMain.sbStyleName.Caption)
            Assert.True(FitStart.EntityCount(gActiveCAD) > 20)
            Assert.Empty(FitStart.Boxes)
        End Sub

        <Theory>
        <InlineData("Sheath")> <InlineData("Dress")>
        Public Sub WomenSheath_BackArmholeMatchesTheFrontAndTheCapDifferenceIsANumber(sStyle As String)
            FitStart.OpenSloperScreen(eBodyType.Women)
            FitStart.PickStyle(sStyle)
            ' the bust point comes from the chart's bust depth, not 0 (above the shoulder)
            Assert.Equal(udtMeas.BustDepth, udtSetting.DartPtVert)
            Assert.InRange(gdBArmLength, gdFArmLength - 3, gdFArmLength + 3)
            Assert.False(Double.IsNaN(gdCapDiff))
        End Sub

        ''' <summary>
        ''' The dress's skirt front (layer 8) and back (layer 9), women's with darts and children's
        ''' without: the lines in the piece's colour run end to end as one outline (the front's two
        ''' ends on its centre-front fold, the back closed on its centre back) and no two cross.
        ''' </summary>
        <Theory>
        <InlineData(0)> <InlineData(2)>
        Public Sub DressSkirt_PiecesAreClosedOutlinesThatDoNotCross(iBodyType As Integer)
            FitStart.OpenSloperScreen(iBodyType)
            FitStart.PickStyle("Dress")
            For Each piece In {(8, colLFront), (9, colLBack)}
                Dim lstSegments = PieceOutline(gActiveCAD, piece.Item1, piece.Item2)
                Assert.True(lstSegments.Count >= 4, "layer " & piece.Item1)
                Dim lstEnds = lstSegments.SelectMany(Function(sg) {sg.Item1, sg.Item2}).GroupBy(Function(pt) pt).
                    Where(Function(grp) grp.Count() <> 2).Select(Function(grp) grp.Key).ToList()
                If piece.Item1 = 8 Then
                    Assert.Equal(2, lstEnds.Count)
                    Assert.All(lstEnds, Sub(pt) Assert.Equal(0.0, pt.Item1, 3))
                Else
                    Assert.Empty(lstEnds)
                End If
                For i = 0 To lstSegments.Count - 1
                    For j = i + 1 To lstSegments.Count - 1
                        Assert.False(Cross(lstSegments(i), lstSegments(j)), "layer " & piece.Item1 & ": " & lstSegments(i).ToString() & " crosses " & lstSegments(j).ToString())
                    Next
                Next
            Next
            Assert.Empty(FitStart.Boxes)
        End Sub

        ''' <summary>The lines and arcs (as their points) of a layer in a colour, the points rounded to 0.001.</summary>
        Private Shared Function PieceOutline(cad As CADEngine.NET.CADControl, iLayer As Integer, clr As Color) As List(Of (Tuple(Of Double, Double), Tuple(Of Double, Double)))
            Dim lst As New List(Of (Tuple(Of Double, Double), Tuple(Of Double, Double)))
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim r, g, b As Long
                cad.GetColorRGB(lHandle, r, g, b)
                If cad.GetLayer(lHandle) = iLayer AndAlso r = clr.R AndAlso g = clr.G AndAlso b = clr.B Then
                    Dim pts As New List(Of Tuple(Of Double, Double))
                    For k As Long = 0 To cad.GetPointCount(lHandle) - 1
                        Dim x, y As Double
                        cad.GetPoint(lHandle, k, x, y)
                        pts.Add(Tuple.Create(Math.Round(x, 3), Math.Round(y, 3)))
                    Next
                    For k = 1 To pts.Count - 1
                        lst.Add((pts(k - 1), pts(k)))
                    Next
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return lst
        End Function

        ''' <summary>Two segments that share no end point and cross or touch.</summary>
        Private Shared Function Cross(s1 As (Tuple(Of Double, Double), Tuple(Of Double, Double)), s2 As (Tuple(Of Double, Double), Tuple(Of Double, Double))) As Boolean
            If {s1.Item1, s1.Item2}.Intersect({s2.Item1, s2.Item2}).Any() Then Return False
            Dim Side = Function(a As Tuple(Of Double, Double), b As Tuple(Of Double, Double), c As Tuple(Of Double, Double)) _
                           Math.Sign((b.Item1 - a.Item1) * (c.Item2 - a.Item2) - (b.Item2 - a.Item2) * (c.Item1 - a.Item1))
            Dim Apart = Function(p1 As Double, p2 As Double, q1 As Double, q2 As Double) Math.Max(p1, p2) < Math.Min(q1, q2) OrElse Math.Max(q1, q2) < Math.Min(p1, p2)
            If Apart(s1.Item1.Item1, s1.Item2.Item1, s2.Item1.Item1, s2.Item2.Item1) OrElse Apart(s1.Item1.Item2, s1.Item2.Item2, s2.Item1.Item2, s2.Item2.Item2) Then Return False
            Return Side(s1.Item1, s1.Item2, s2.Item1) * Side(s1.Item1, s1.Item2, s2.Item2) <= 0 AndAlso
                   Side(s2.Item1, s2.Item2, s1.Item1) * Side(s2.Item1, s2.Item2, s1.Item2) <= 0
        End Function

        ''' <summary>
        ''' The slopers start fitted at the waist: the Sheath front's side seam (layer 0) comes in at
        ''' the waist (Y 0) from its hip, the Leotard drafts a closed front and back, and so does the
        ''' Bodysuit: its bodice's sides come down to the waist and its pants' elastic waist meets
        ''' the bodice's (the outlines: its bodice and pants take their seam allowances apart); the Knit Skirt
        ''' and Knit Pants take that elastic waist too.
        ''' </summary>
        <Fact>
        Public Sub Slopers_AreFittedAtTheWaist()
            FitStart.OpenSloperScreen(eBodyType.Women)
            FitStart.PickStyle("Sheath")
            Dim lstPts = PieceOutline(gActiveCAD, 0, colUFront).SelectMany(Function(sg) {sg.Item1, sg.Item2}).ToList()
            Dim dHem As Double = lstPts.Min(Function(pt) pt.Item2)
            Dim SideAt = Function(dY As Double) lstPts.Where(Function(pt) pt.Item2 = dY).Min(Function(pt) pt.Item1)
            Assert.True(SideAt(0.0) > SideAt(dHem) + 0.5, "side at the waist " & SideAt(0.0) & ", at the hem " & SideAt(dHem))
            FitStart.PickStyle("Leotard")
            AssertClosedPieces(gActiveCAD, "Leotard", 0, 1)
            FitStart.PickStyle("Bodysuit")
            AssertClosedOutline(gActiveCAD, "Bodysuit", 0, colSeams)
            AssertClosedOutline(gActiveCAD, "Bodysuit", 1, colSeams)
            ' the Knit Skirt and Knit Pants take that elastic waist too: no zero-length line at the side waist (a spike in the
            ' allowance) and no dart uptake (the pants' centre front at X 0 up to the top of their casing)
            For Each sStyle In {"Knit Skirt", "Knit Pants"}
                FitStart.PickStyle(sStyle)
                For Each piece In {(8, colLFront), (9, colLBack), (8, colSeams), (9, colSeams)}
                    Assert.DoesNotContain(PieceOutline(gActiveCAD, piece.Item1, piece.Item2), Function(sg) sg.Item1.Equals(sg.Item2))
                Next
            Next
            Dim lstFront = PieceOutline(gActiveCAD, 8, colLFront).SelectMany(Function(sg) {sg.Item1, sg.Item2}).ToList()
            Dim dTop As Double = lstFront.Max(Function(pt) pt.Item2)
            Assert.Equal(0.0, lstFront.Where(Function(pt) pt.Item2 = dTop).Max(Function(pt) pt.Item1))
            Assert.Empty(FitStart.Boxes)
        End Sub

        ''' <summary>
        ''' Women's Bodysuit, Waist Fit Semi-Fitted: the Bodysuit stays Fitted (its bodice keeps the waist width whatever
        ''' the fit), so its pants' elastic waist is not widened and front and back stay closed at the side waist.
        ''' </summary>
        <Fact>
        Public Sub Bodysuit_SemiFittedStaysClosedAtTheSideWaist()
            Dim frm = CType(FitStart.OpenSloperScreen(eBodyType.Women), frmWSlopers)
            FitStart.PickStyle("Bodysuit")
            frm.optWaistFit2.Checked = True
            AssertClosedOutline(gActiveCAD, "Bodysuit Semi-Fitted", 0, colSeams)
            AssertClosedOutline(gActiveCAD, "Bodysuit Semi-Fitted", 1, colSeams)
            Assert.True(frm.optWaistFit1.Checked)
            Assert.Empty(FitStart.Boxes)
        End Sub

        ''' <summary>
        ''' The men's Jumpsuit: its body ends where its pants begin, half the hip depth below the waist, so no line of the
        ''' piece or its allowance runs on across there, and front and back are each one closed piece that nowhere crosses itself.
        ''' </summary>
        <Fact>
        Public Sub MenJumpsuit_BodyEndsWhereItsPantsBegin()
            FitStart.OpenSloperScreen(eBodyType.Men)
            FitStart.PickStyle("Jumpsuit")
            Dim dStart As Double = -udtSetting.HipDepth / 2
            For Each piece In {(0, colUFront), (1, colUBack), (0, colSeams), (1, colSeams)}
                Assert.DoesNotContain(PieceOutline(gActiveCAD, piece.Item1, piece.Item2),
                    Function(sg) Math.Max(sg.Item1.Item2, sg.Item2.Item2) > dStart + 0.01 AndAlso Math.Min(sg.Item1.Item2, sg.Item2.Item2) < dStart - 0.01)
            Next
            AssertSimplePieces(gActiveCAD, "men's Jumpsuit", 0, 1)
            Assert.Empty(FitStart.Boxes)
        End Sub

        ''' <summary>The Unfitted men's Jumpsuit on a chart whose chest is over its hip: the body's side seam ends where the pants' starts.</summary>
        <Fact>
        Public Sub MenJumpsuit_UnfittedOnAFullChestHasOneSideSeam()
            Dim frm = CType(FitStart.OpenSloperScreen(eBodyType.Men), frmMSlopers)
            Try
                udtMeas.ChestCir = 48 : udtMeas.HipCir = 47
                SetInitialMeasurements()
                FitStart.PickStyle("Jumpsuit")
                frm.optWaistFit3.Checked = True
                Assert.Equal(3, udtStyle.WaistFit)
                AssertClosedPieces(gActiveCAD, "Unfitted men's Jumpsuit", 0, 1)
                Assert.Empty(FitStart.Boxes)
            Finally
                FitStart.Home(eBodyType.Men)
            End Try
        End Sub

        ''' <summary>The men's Shirt (and the Jumpsuit's top) takes the men's chest: its front is a quarter of the body, not the rest of a women's underbust back.</summary>
        <Fact>
        Public Sub MenShirt_FrontIsAQuarterOfTheChest()
            FitStart.OpenSloperScreen(eBodyType.Men)
            FitStart.PickStyle("Shirt")
            Dim lstX = PieceOutline(gActiveCAD, 0, colUFront).SelectMany(Function(sg) {sg.Item1.Item1, sg.Item2.Item1}).ToList()
            Dim dQuarter As Double = Math.Max(udtMeas.ChestCir + udtSetting.ChestEase, udtMeas.HipCir + udtSetting.HipEase) / 4
            Assert.InRange(lstX.Max() - lstX.Min(), dQuarter - 1, dQuarter + 1)
            Assert.Empty(FitStart.Boxes)
        End Sub

        ''' <summary>
        ''' The men's Shirt with a Tummy Adjustment: the front's armhole depth swings out about the armhole's top, and the
        ''' lower armhole ends there, where the side seam starts, so the front stays one closed piece.
        ''' </summary>
        <Fact>
        Public Sub MenShirt_TummyAdjustmentSwingsTheFrontArmholeDepthOut()
            Dim frm = CType(FitStart.OpenSloperScreen(eBodyType.Men), frmMSlopers)
            Try
                FitStart.PickStyle("Shirt")
                Dim dpPlain As Point2d = gdpFArmDepth
                frm.cmbTummyAdj.SelectedIndex = frm.cmbTummyAdj.Properties.Items.IndexOf(2.0)
                Assert.Equal(2.0, udtSetting.TummyAdj)
                Assert.True(gdpFArmDepth.X < dpPlain.X - 0.05, "depth X " & gdpFArmDepth.X & ", without the adjustment " & dpPlain.X)
                AssertClosedPieces(gActiveCAD, "men's Shirt with a tummy adjustment", 0)
                Assert.Empty(FitStart.Boxes)
            Finally
                frm.cmbTummyAdj.SelectedIndex = 0
            End Try
        End Sub

        ''' <summary>Slacks: the back, whose waist darts 005's routines draw on their layer 112, takes its seam allowance as the front does.</summary>
        <Fact>
        Public Sub Slacks_FrontAndBackTakeTheirSeamAllowance()
            FitStart.OpenSloperScreen(eBodyType.Women)
            FitStart.PickStyle("Slacks")
            Dim lstSeamLayers As New List(Of Long)
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                Dim r, g, b As Long
                gActiveCAD.GetColorRGB(lHandle, r, g, b)
                If r = colSeams.R AndAlso g = colSeams.G AndAlso b = colSeams.B Then lstSeamLayers.Add(gActiveCAD.GetLayer(lHandle))
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Assert.True(udtSetting.SeamAll > 0)
            Assert.Contains(8L, lstSeamLayers)
            Assert.Contains(9L, lstSeamLayers)
            Assert.Empty(FitStart.Boxes)
        End Sub

        ''' <summary>
        ''' The sloper screen's lists and option buttons take effect: Armhole Depth sets the armhole's drop the drafts
        ''' read, its shape box and Reset its chest level, Waist Fit and Front Waist Darts act as one group each and set the style, and the Skirt drafts the darts picked.
        ''' </summary>
        <Fact>
        Public Sub SloperScreen_ListsAndOptionsRedraftTheSloper()
            Dim frm = CType(FitStart.OpenSloperScreen(eBodyType.Women), frmWSlopers)
            Assert.True(frm.optWaistFit1.Checked)
            frm.cmbArmhole.SelectedIndex = frm.cmbArmhole.Properties.Items.IndexOf(1.5)
            Assert.Equal(1.5, udtSetting.ArmDropSetting)
            Assert.Equal(1.5, udtSetting.Armdrop)
            frm.seFArmUpDown.Value = 1
            Assert.Equal(1.0, udtSetting.FChestLevel)
            frm.btnFArmReset.PerformClick()
            Assert.Equal(0.0, udtSetting.FChestLevel)
            Assert.Equal(0D, frm.seFArmUpDown.Value)
            frm.optWaistFit3.Checked = True
            Assert.False(frm.optWaistFit1.Checked)
            Assert.Equal(3, udtStyle.WaistFit)
            Assert.Equal("Unfitted", udtStyleText.WaistFit)
            FitStart.PickStyle("Skirt")
            Dim iEntities As Integer = FitStart.EntityCount(gActiveCAD)
            frm.optFWaistDarts2.Checked = True
            Assert.Equal(2, udtStyle.NumFWaistDarts)
            Assert.True(FitStart.EntityCount(gActiveCAD) > iEntities, "the second front dart")
            Assert.Empty(FitStart.Boxes)
        End Sub

        ''' <summary>The Skirt's "Place On Fold" label stands upright along its centre-front fold: the engine takes the angle in radians.</summary>
        <Fact>
        Public Sub Skirt_PlaceOnFoldLabelStandsUpright()
            FitStart.OpenSloperScreen(eBodyType.Women)
            FitStart.PickStyle("Skirt")
            Dim lstAngles As New List(Of Double)
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetTextString(lHandle) = "Place On Fold" Then lstAngles.Add(gActiveCAD.GetTextAngle(lHandle))
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Assert.NotEmpty(lstAngles)
            Assert.All(lstAngles, Sub(a) Assert.Equal(Math.PI / 2, a, 6))
            Assert.Empty(FitStart.Boxes)
        End Sub

        <Fact>
        Public Sub Summary_TheStyleSummaryDocumentShowsTheSloper()
            FitStart.OpenSloperScreen(eBodyType.Women)
            IO.File.Delete(gsSummaryRTF.Replace("\", "/"))
            FitStart.PickStyle("Knit Skirt")
            Assert.True(IO.File.Exists(gsSummaryRTF.Replace("\", "/")))
            Dim sText As String = rtfSummary.Document.Text
            Assert.Contains("Fit Garment", sText)
            Assert.Contains("Knit Skirt", sText)
            Assert.Empty(FitStart.Boxes)
        End Sub

        ''' <summary>With its option off (no wild cut, mastectomy or crotch panel), the summary's style table shows the row before the option's once.</summary>
        <Theory>
        <InlineData(0, "Slacks", "Back Waist Darts:")> <InlineData(0, "Knit Pants", "Closure:")> <InlineData(0, "Bra", "Bra Cup Shape:")>
        <InlineData(1, "Slacks", "Crotch Cut:")> <InlineData(1, "Knit Pants", "Crotch Cut:")> <InlineData(1, "Leotard", "Leotard Leg:")>
        <InlineData(2, "Slacks", "Back Waist Darts:")> <InlineData(2, "Knit Pants", "Closure:")> <InlineData(2, "Leotard", "Leotard Leg:")>
        Public Sub Summary_AnOptionLeftOffAddsNoRow(iBodyType As Integer, sStyle As String, sLabel As String)
            FitStart.OpenSloperScreen(iBodyType)
            FitStart.PickStyle(sStyle)
            Assert.False(udtStyle.WildCut OrElse udtStyle.Mastectomy OrElse udtStyle.CrotchPanel)
            Dim sText As String = rtfSummary.Document.Text
            Assert.Single(Text.RegularExpressions.Regex.Matches(sText, Text.RegularExpressions.Regex.Escape(sLabel)))
            Assert.Empty(FitStart.Boxes)
        End Sub

    End Class

End Namespace
