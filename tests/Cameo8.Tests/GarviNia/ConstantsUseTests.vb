Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' Pieces drafted through the classic screens land on the layers GetLayer, AddSeams and the print's
    ''' GetPatternCount (layers 0 to 200) take for them: the front on 100, the back on 104, the midriff
    ''' pieces on 144 and 145 (the layer and piece constants of modVELROVEXConstants).
    ''' </summary>
    <Collection("Daywear")>
    Public Class ConstantsUseTests

        ''' <summary>A click on a control, as Windows Forms raises it (OnClick).</summary>
        Private Shared Sub ClickOn(c As Control)
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(c, New Object() {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>Picks a style in the open screen's style list and returns its piece labels ("Pattern: name@layer") and the layers in CAD1.</summary>
        Private Shared Function DraftStyle(sStyle As String) As (Labels As List(Of String), Layers As SortedSet(Of Long))
            lstMainStyles.SelectedIndex = lstMainStyles.FindStringExact(sStyle)
            ClickOn(lstMainStyles)
            Assert.Equal(sStyle, udtStyleText.UStyle)
            Dim labels As New List(Of String)
            Dim layers As New SortedSet(Of Long)
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                layers.Add(CAD1.GetLayer(lHandle))
                If CAD1.GetKind(lHandle) = 7 AndAlso CAD1.GetTextString(lHandle).StartsWith("Pattern: ") Then
                    labels.Add(CAD1.GetTextString(lHandle) & "@" & CAD1.GetLayer(lHandle))
                End If
                bOK = CAD1.NextValid(lHandle)
            End While
            Return (labels, layers)
        End Function

        <Fact>
        Public Sub RaglanAndDolmanPieces_AreDraftedOnTheFrontAndBackLayers()
            For Each sForm In {"frmSheaths", "frmBlouses"}
                DaywearStart.OpenForm(sForm)
                For Each sStyle In {"Raglan", "Dolman"}
                    Dim r = DraftStyle(sStyle)
                    Dim sWhat = sForm & " " & sStyle & ": " & String.Join(", ", r.Labels) & " / layers " & String.Join(",", r.Layers)
                    Assert.Contains("Pattern: Front@100", r.Labels)
                    Assert.Contains("Pattern: Back@104", r.Labels)
                    ' Every line of the style sits on the front or back piece's layer.
                    Assert.True(r.Layers.SetEquals({100L, 104L}), sWhat)
                Next
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub DressMidriffPieces_AreDraftedOnTheBeltAndPeplumLayers()
            DaywearStart.OpenForm("frmDresses")
            ' The Midriff Waist bodice length drafts the midriff pieces.
            ClickOn(My.MyProject.Forms.frmDresses.optBodLength2)
            Try
                For Each sStyle In {"Kimono", "Dolman"}
                    Dim r = DraftStyle(sStyle)
                    Dim sWhat = sStyle & ": " & String.Join(", ", r.Labels)
                    Assert.True(r.Labels.Contains("Pattern: Front@100") AndAlso r.Labels.Contains("Pattern: Back@104"), sWhat)
                    Assert.True(r.Labels.Contains("Pattern: Midriff Front@144") AndAlso r.Labels.Contains("Pattern: Midriff Back@145"), sWhat)
                Next
            Finally
                ClickOn(My.MyProject.Forms.frmDresses.optBodLength1)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub


        ''' <summary>Opens a collection's designer and drafts one of its styles, as a pick in its style list does.</summary>
        Private Shared Sub DraftCollectionStyle(sCollection As String, iGarmentType As Integer, sStyle As String)
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName(sCollection, iGarmentType)
            Application.DoEvents()
            CAD1.ClearDrawing()
            udtStyleText.UStyle = sStyle
            SetCollectionStyleOptions("Style")
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' A Rounded hem (shape 6) leaves the front closures 1 to 3 (Single and Double Breasted, Front
        ''' Zipper) and a V-Back hem (shape 7) the back closures 0 to 2 (No Closure, Back Zipper, Back
        ''' Gusset), as 013's own SetHemShapeOptions numbers them; the shared SetHemShapeStyles reached
        ''' UClosureBtns(116) and BClosureBtns(118) and put up an error box instead.
        ''' </summary>
        <Theory>
        <InlineData("frmBlouses")>
        <InlineData("frmSheaths")>
        <InlineData("frmJackets")>
        Public Sub HemShapes_RoundedAndVBackLeaveTheirClosuresAndDraft(sForm As String)
            DaywearStart.OpenForm(sForm)
            ClickOn(HemShapeBtns(6))
            Assert.Equal(6, udtStyle.HemShape)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            Assert.True(UClosureBtns(1).Enabled AndAlso UClosureBtns(2).Enabled AndAlso UClosureBtns(3).Enabled)
            Assert.False(UClosureBtns(5).Enabled)
            Assert.InRange(udtStyle.UClosure, 1, 3)
            Assert.True(UClosureBtns(udtStyle.UClosure).Checked)
            Assert.True(DaywearStart.EntityCount(CAD1) > 0)
            ClickOn(HemShapeBtns(7))
            Assert.Equal(7, udtStyle.HemShape)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            Assert.True(BClosureBtns(0).Enabled AndAlso BClosureBtns(1).Enabled AndAlso BClosureBtns(2).Enabled)
            Assert.False(BClosureBtns(3).Enabled)
            Assert.InRange(udtStyle.BClosure, 0, 2)
            Assert.True(DaywearStart.EntityCount(CAD1) > 0)
        End Sub

        ''' <summary>
        ''' An Unfitted waist (button 2) drops the front side seam straight from the arm depth to the
        ''' waist, a Fitted one (button 1) shapes it in: STRAIGHT (Deep Vee) and gbFitClose (Scoop and
        ''' Swoop) are waist fit 2, as "If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X".
        ''' </summary>
        <Theory>
        <InlineData("Deep Vee")>
        <InlineData("Scoop and Swoop")>
        Public Sub UnfittedWaist_DropsTheFrontSideSeamStraightFromTheArmDepth(sStyle As String)
            Dim bStraightSide As New Dictionary(Of Integer, Boolean)
            For Each iFit In {1, 2}
                DraftCollectionStyle("PMB05", 16, sStyle)
                ClickOn(WaistFitBtns(iFit))
                Assert.Equal(iFit, udtStyle.WaistFit)
                Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
                ' A side seam line of a front piece standing upright from the waist (y 0) at the side.
                bStraightSide(iFit) = DaywearStart.Entities(CAD1).Any(Function(e) e.Kind = KIND_LINE AndAlso e.Layer < LAYER_UBACK AndAlso
                    Math.Abs(e.XLL - e.XUR) < 0.001 AndAlso e.XLL < -5 AndAlso e.YLL <= 0.001 AndAlso e.YUR >= 8)
            Next
            Assert.True(bStraightSide(2), sStyle & ": the unfitted side seam is not straight")
            Assert.False(bStraightSide(1), sStyle & ": the fitted side seam is not shaped")
        End Sub

        ''' <summary>
        ''' A Deco top's Classic skirt is drafted below the waist on the front's own side (-x): the
        ''' collections' sheath skirt takes FRONTLEFT as body side 0 and the Straight sweep (1).
        ''' </summary>
        <Fact>
        Public Sub DecoClassicTop_ItsFrontSkirtIsDraftedToTheHipOnTheFrontsSide()
            DraftCollectionStyle("PMB05", 16, "Classic")
            Assert.Equal(0, giFBodySide)
            Assert.Equal(1, udtStyle.HemlineSweep)
            Dim lstFront = DaywearStart.Entities(CAD1).Where(Function(e) e.Layer = LAYER_UFRONT AndAlso (e.Kind = KIND_LINE Or e.Kind = KIND_ARC)).ToList()
            Assert.True(lstFront.Min(Function(e) e.YLL) <= -udtSetting.HipDepth + 0.5, "the front ends at y " & lstFront.Min(Function(e) e.YLL))
            Assert.True(lstFront.Max(Function(e) e.XUR) <= 0.001, "the front reaches x " & lstFront.Max(Function(e) e.XUR))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' A sheath front with intersecting darts is drafted on both sides of centre front, the second half
        ''' (SIDE_RIGHT, 1) as the mirror image of the first (SIDE_LEFT, 0), as the drafting routines' body
        ''' sides take them.
        ''' </summary>
        <Fact>
        Public Sub IntersectingDartsFront_ItsTwoHalvesMirrorEachOther()
            DaywearStart.OpenForm("frmSheaths")
            ClickOn(UFDartBtns(15))
            Assert.Equal(15, udtStyle.FDarts)
            Dim lstFront = DaywearStart.Entities(CAD1).Where(Function(e) e.Layer = LAYER_UFRONT AndAlso (e.Kind = KIND_LINE Or e.Kind = KIND_ARC)).ToList()
            Dim dLeft As Double = lstFront.Min(Function(e) e.XLL)
            Dim dRight As Double = lstFront.Max(Function(e) e.XUR)
            Assert.True(dLeft < -5 AndAlso dRight > 5, dLeft & " .. " & dRight)
            Assert.True(Math.Abs(dLeft + dRight) < 0.01, "the front spans " & dLeft & " .. " & dRight)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' The Sari blouse's empire waist pieces (LAY_FRONTWAIST, LAY_BACKWAIST) and the fitting skirt's
        ''' pieces (SkirtFront, SkirtBack) stand on the layers of the colours they are drawn and seamed
        ''' with: 100 and 104, 108 and 112.
        ''' </summary>
        <Fact>
        Public Sub WaistAndSkirtPieces_AreDraftedOnTheLayersOfTheirColours()
            DraftCollectionStyle("PMB08", 20, "Sari Blouse Classic")
            Dim layers = DaywearStart.Entities(CAD1).Select(Function(e) e.Layer).Distinct().OrderBy(Function(l) l).ToList()
            Assert.True(layers.SequenceEqual({100L, 104L}), "Sari Blouse Classic: layers " & String.Join(",", layers))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))

            DaywearStart.OpenForm("frmWelcome")
            My.MyProject.Forms.frmWelcome.btnFitGarments.PerformClick()
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmMain.MdiChildren.First(Function(f) f.Name = "frmSlopers")
            DispatcherTests.PickStyle(frm, "Fitting Skirt")
            Dim lstLabels = DispatcherTests.PieceLabels()
            Assert.Contains("Pattern: Skirt Front on layer 108", lstLabels)
            Assert.Contains("Pattern: Skirt Back on layer 112", lstLabels)
            layers = DaywearStart.Entities(CAD1).Select(Function(e) e.Layer).Distinct().OrderBy(Function(l) l).ToList()
            Assert.True(layers.SequenceEqual({108L, 112L}), "Fitting Skirt: layers " & String.Join(",", layers))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' The historic corsets open on "Cut on Fold" (front closure 0) and "Back Lacing" (back closure
        ''' 16), the buttons the historic designer's own code checks for them; slots 12 and 5 held no
        ''' or another button (error 91).
        ''' </summary>
        <Fact>
        Public Sub HistoricCorsets_AreDraftedWithTheirCutOnFoldAndBackLacingClosures()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB03", 14)
            Application.DoEvents()
            Assert.Equal("frmHistoric", gsFormFlag)
            Dim lst = CType(lstMainStyles, ListBox)
            For Each sStyle In {"16th Early Corset 1", "16th Early Corset 2", "18th Corset"}
                lst.SelectedIndex = lst.FindStringExact(sStyle)
                ClickOn(lst)
                Assert.Equal(sStyle, udtStyleText.UStyle)
                Assert.True(DaywearStart.Messages.Count = 0, sStyle & ": " & String.Join(" || ", DaywearStart.Messages))
                Assert.True(UClosureBtns(udtStyle.UClosure).Checked AndAlso BClosureBtns(udtStyle.BClosure).Checked, sStyle)
                Assert.Equal("Back Lacing", udtStyleText.BClosure)
                Assert.True(DaywearStart.EntityCount(CAD1) > 0, sStyle & " drafts nothing")
            Next
        End Sub

        ''' <summary>
        ''' The Ethnic designer's Sleeve tab drafts the picked sleeve (giComponentFlag 3, as UpdateCollectionsStyle
        ''' reads it and frmEDresses' tabs set it) and its Style tab the garment again (1).
        ''' </summary>
        <Fact>
        Public Sub EthnicSleeveTab_DraftsTheSleeve()
            DraftCollectionStyle("PMB08", 20, "Sari Blouse Classic")
            Dim frm = My.MyProject.Forms.frmEthnic
            frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(2)
            Application.DoEvents()
            Assert.Equal(3, giComponentFlag)
            ' A Set In sleeve picked in the tab's list.
            Dim lst = frm.lstSleeveStyles
            lst.SelectedIndex = Enumerable.Range(0, lst.ItemCount).First(Function(n) lst.GetItemText(n) = "Set In")
            ClickOn(lst)
            Dim lstLabels = DispatcherTests.PieceLabels()
            Assert.True(lstLabels.Count > 0 AndAlso lstLabels.All(Function(s) s.Contains("Sleeve")), udtStyleText.SleeveStyle & ": " & String.Join(", ", lstLabels))
            frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(0)
            Application.DoEvents()
            Assert.Equal(1, giComponentFlag)
            lstLabels = DispatcherTests.PieceLabels()
            Assert.Contains(lstLabels, Function(s) s.Contains("Front"))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
