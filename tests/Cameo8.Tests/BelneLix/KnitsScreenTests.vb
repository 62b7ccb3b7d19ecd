Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>The garment screens as the welcome screen opens them, and the lists and picks on them.</summary>
    <Collection("KnitsLibrary")>
    Public Class KnitsScreenTests

        <Theory>
        <InlineData(2, "Hoodie")>
        <InlineData(3, "Peplum")>
        <InlineData(3, "Raglan")>
        <InlineData(8, "Cabana")>
        Public Sub StyleOptions_TopsDressesAndSkirtsOpenAndDraftWithNoErrorBox(iType As Integer, sStyle As String)
            KnitsStart.Start()
            KnitsStart.Boxes.Clear()
            KnitsStart.OpenGarment(iType)
            Assert.Empty(KnitsStart.Boxes)
            Assert.True(KnitsStart.EntityCount(gActiveCAD) > 0)
            ' Another style picked in the list, as its click sets the style and redraws.
            If iType = 8 Then
                udtStyleText.LStyle = sStyle
                GetMainStyleTag(udtStyleText.LStyle, udtStyle.LStyle)
            Else
                udtStyleText.UStyle = sStyle
                GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            End If
            SetStyleOptions("Style")
            Application.DoEvents()
            Assert.Empty(KnitsStart.Boxes)
            Assert.True(KnitsStart.EntityCount(gActiveCAD) > 0)
        End Sub

        <Fact>
        Public Sub Welcome_ShowsOnlyTheKnitFamiliesAndEachOpensWithNoErrorBox()
            KnitsStart.LoadWomensChart()
            KnitsStart.Boxes.Clear()
            GarmentToolbars("tbHome")
            Application.DoEvents()
            Dim w = My.MyProject.Forms.frmWelcome
            Dim garments As Control() = {w.btnFitGarments, w.btnBlouses, w.btnDresses, w.btnJackets, w.btnJumpsuits, w.btnPants,
                w.btnSkirts, w.btnAccessories, w.btnSwimwear, w.btnInfants, w.btnToddlers}
            Dim shown = garments.Where(Function(b) b.Visible).ToList()
            Assert.Equal({"Fit Garments", "Tops", "Dresses", "Skirts", "Accessories"}, shown.Select(Function(b) b.Text))
            For Each btn In shown
                GarmentToolbars("tbHome")
                Application.DoEvents()
                ' A click on the button, as its Click handler (mnuGarments_Click) takes it.
                btn.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                    New Type() {GetType(EventArgs)}, Nothing).Invoke(btn, New Object() {EventArgs.Empty})
                Application.DoEvents()
                Assert.Equal(GetFormNameForCreateStyle(), gsFormFlag)
                Assert.Empty(KnitsStart.Boxes)
            Next
        End Sub

        <Fact>
        Public Sub StyleOptions_FrontNecklineListFillsOnTheTopsScreen()
            KnitsStart.OpenGarment(2)
            Assert.Same(My.MyProject.Forms.frmBlouses.lstFNeckStyles, lstFNeckStyles)
            Assert.True(lstFNeckStyles.ItemCount > 0)
        End Sub

        ' On the Tops screen a closed front with a panel style keeps the front box pleat off once a neckline that rules it
        ' out is picked (the panel check ran after the neckline rules and turned the pleat back on)
        <Fact>
        Public Sub Tops_NecklineThatRulesOutTheFrontBoxPleatKeepsItOffWithAPanelStyle()
            KnitsStart.OpenGarment(2)
            KnitsStart.Boxes.Clear()
            Dim frm = My.MyProject.Forms.frmBlouses
            KnitsStart.ClickOn(UClosureBtns.Single(Function(o) o IsNot Nothing AndAlso o.Visible AndAlso o.Text = "No Closure"))
            KnitsStart.ClickOn(frm.optPanelStyle2)
            frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Scoop")
            KnitsStart.ClickOn(frm.lstFNeckStyles)
            Assert.Equal({0, 2, 2}, {udtStyle.UClosure, udtStyle.FNeckline, udtStyle.PanelStyle})
            Assert.False(frm.chkCfBoxPleat.Enabled)
            Assert.False(udtStyle.CFBoxPleat)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Dresses' bodice length buttons (their handler, SetDressBodiceLengthOptions, greys the inset panel
        ' buttons 1 and 2 while there is no panel) take the length and redraft with no error box
        <Fact>
        Public Sub Dresses_BodiceLengthButtonsTakeTheLengthWithNoErrorBox()
            KnitsStart.OpenGarment(3)
            KnitsStart.Boxes.Clear()
            Dim frm = My.MyProject.Forms.frmDresses
            For Each opt In {frm.optBodLength3, frm.optBodLength4}
                opt.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                    New Type() {GetType(EventArgs)}, Nothing).Invoke(opt, New Object() {EventArgs.Empty})
                Application.DoEvents()
                Assert.Equal(CInt(opt.Tag), udtStyle.ULength)
                Assert.True(KnitsStart.EntityCount(frm.CAD1) > 0)
            Next
            Assert.False(InsetPanelBtns(1).Enabled Or InsetPanelBtns(2).Enabled)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Tops' dart buttons take the dart with no error box (007's dart routines set the train buttons for
        ' every garment type but 5, which this screen lacks: Error 91 in EnableTrainsByStyle). Tops opened as the
        ' first screen after the start, before any screen has filled the train arrays.
        <Fact>
        Public Sub Tops_DartButtonsTakeTheDartWithNoErrorBox()
            For Each btns In {TrainStyleBtns, TrainHemBtns, TrainWaistBtns}
                Array.Clear(btns, 0, btns.Length)
            Next
            KnitsStart.OpenGarment(2)
            KnitsStart.Boxes.Clear()
            For Each i In {4, 0}
                KnitsStart.ClickOn(UFDartBtns(i))
                Assert.Equal(i, udtStyle.FDarts)
                KnitsStart.ClickOn(UBDartBtns(i))
                Assert.Equal(i, udtStyle.BDarts)
            Next
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Dresses' bodice-length and yoke-seam buttons take their pick with no error box (007's routines set
        ' the midriff buttons for dresses, which this screen lacks: Error 91 in EnableMidriffStyles). Dresses opened
        ' before any screen has filled the midriff array.
        <Fact>
        Public Sub Dresses_MidriffClearingBodiceLengthsAndYokeSeamsRaiseNoErrorBox()
            Array.Clear(MidriffBtns, 0, MidriffBtns.Length)
            KnitsStart.OpenGarment(3)
            KnitsStart.Boxes.Clear()
            For Each i In {1, 2}
                KnitsStart.ClickOn(ULengthBtns(i))
                Assert.Equal(i, udtStyle.ULength)
            Next
            For Each i In {1, 5}
                KnitsStart.ClickOn(YokeSeamBtns(i))
                Assert.Equal(i, udtStyle.YokeSeam)
            Next
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Skirts' wrap-shape buttons take the shape and leave the waistband, facing and contoured waists
        ' (SetWrapShape indexed WaistBtns with PLAIN_WAIST 117: IndexOutOfRangeException).
        <Fact>
        Public Sub Skirts_WrapShapeButtonsTakeTheShapeAndKeepTheirWaists()
            KnitsStart.OpenGarment(8)
            KnitsStart.Boxes.Clear()
            Dim frm = My.MyProject.Forms.frmSkirts
            For Each opt In {frm.optWrapShape1, frm.optWrapShape2}
                KnitsStart.ClickOn(opt)
                Assert.Equal(CInt(opt.Tag), udtStyle.SkirtWrapShape)
                Assert.True(frm.optWaist1.Enabled And frm.optWaist6.Enabled And Not frm.optWaist3.Enabled)
                Assert.Equal(opt Is frm.optWrapShape1, frm.optWaist2.Enabled)
            Next
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' A Dresses hem treatment picked while the length box is empty leaves the hem treatments to be set again
        ' (SetHemTreatmentOptions' length read threw and left gbSetHemTreatment True: no hem shape or peplum pick
        ' rebuilt the treatment buttons for the rest of the session)
        <Fact>
        Public Sub Dresses_HemTreatmentPickedWithAnEmptyLengthLeavesTheTreatmentsToBeSetAgain()
            KnitsStart.OpenGarment(3)
            Dim sLength As String = cmbLength.Text
            Try
                cmbLength.Text = ""
                Try
                    KnitsStart.ClickOn(HemBtns(1))
                Catch ex As Reflection.TargetInvocationException
                    ' the program's UnhandledException handler reports it and the program goes on
                End Try
                Assert.False(gbSetHemTreatment)
            Finally
                cmbLength.Text = sLength
            End Try
        End Sub

        <Fact>
        Public Sub Accessories_OpensOnTheFirstPurseDraftedAndAPickDraftsIt()
            KnitsStart.OpenGarment(9)
            Dim frm = My.MyProject.Forms.frmAccessories
            Assert.Equal("Tiered Scallops Purse", frm.lstMainStyles.Items(0).ToString())
            Assert.Equal(6, frm.lstMainStyles.ItemCount)
            ' the screen opens on the knits' first style, drafted
            Assert.Equal("Tiered Scallops Purse", udtStyleText.UStyle)
            Assert.True(KnitsStart.EntityCount(frm.CAD1) > 0)
            ' A click on the list's first style, as lstMainStyles' Click handler takes it.
            frm.lstMainStyles.SelectedIndex = 0
            GetType(frmAccessories).GetMethod("lstMainStyles_SelectedIndexChanged", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {frm.lstMainStyles, EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal("Tiered Scallops Purse", udtStyleText.UStyle)
            Assert.Equal(1, udtStyle.UStyle)
            Assert.True(KnitsStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub Drafting_CaftanTopDraftsItsPiecesWithTheirText()
            KnitsStart.OpenGarment(2)
            udtStyleText.UStyle = "Caftan"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            gActiveCAD.ClearDrawing()
            DrawBlouse()
            Dim lHandle As Long
            Dim sTexts As New List(Of String)
            ' The drawing's live entities (a piece moved aside by SeparatePieces leaves its erased
            ' originals in the list).
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetKind(lHandle) = 7 Then sTexts.Add(gActiveCAD.GetTextString(lHandle))
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Assert.True(KnitsStart.EntityCount(gActiveCAD) > sTexts.Count)
            ' CaftanFront draws the back itself: one back, so one label and one fold text.
            Assert.Equal(1, sTexts.Where(Function(t) t = "Pattern: Front").Count())
            Assert.Equal(1, sTexts.Where(Function(t) t = "Pattern: Back").Count())
            Assert.Equal(1, sTexts.Where(Function(t) t = "Place On Fold").Count())
        End Sub

    End Class

End Namespace
