Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>
    ''' The knit screens' option buttons and lists as the user clicks them: the skirts' hem sweep, the accessories' purses,
    ''' the dresses' dart and train buttons and the toolbar's Show Overlay.
    ''' </summary>
    <Collection("KnitsLibrary")>
    Public Class KnitsStyleTests

        ''' <summary>A garment screen as the welcome screen's button for it opens it, the women's sample chart loaded.</summary>
        Private Shared Sub OpenFromHome(btn As Func(Of frmWelcome, Control))
            KnitsStart.LoadWomensChart()
            GarmentToolbars("tbHome")
            Application.DoEvents()
            KnitsStart.ClickOn(btn(My.MyProject.Forms.frmWelcome))
            KnitsStart.Boxes.Clear()
        End Sub

        ''' <summary>The lines of a layer longer than 5 up or down, each as its run across (x) and down (y).</summary>
        Private Shared Function SideLines(iLayer As Integer) As List(Of (Dx As Double, Dy As Double))
            Dim lst As New List(Of (Dx As Double, Dy As Double))
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = iLayer AndAlso gActiveCAD.GetKind(lHandle) = 1 Then
                    Dim x0, y0, x1, y1 As Double
                    gActiveCAD.GetPoint(lHandle, 0, x0, y0)
                    gActiveCAD.GetPoint(lHandle, 1, x1, y1)
                    If Math.Abs(y1 - y0) > 5 Then lst.Add((Math.Abs(x1 - x0), Math.Abs(y1 - y0)))
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Return lst
        End Function

        ' The Skirts' hem sweep buttons: Straight drafts the Classic skirt's side seams straight down to the hem,
        ' Tapered takes them in toward the hem (Straight drafted the taper, Tapered drafted straight)
        <Fact>
        Public Sub Skirts_StraightDraftsStraightSidesAndTaperedTapersThem()
            OpenFromHome(Function(w) w.btnSkirts)
            KnitsStart.ClickOn(HemSweepBtns(1))
            Assert.Equal(1, udtStyle.HemlineSweep)
            For Each iLayer In {108, 112}
                Assert.True(SideLines(iLayer).All(Function(l) l.Dx < 0.01), "Straight, layer " & iLayer & ": " &
                    String.Join(", ", SideLines(iLayer).Select(Function(l) l.Dx.ToString("F2"))))
            Next
            KnitsStart.ClickOn(HemSweepBtns(3))
            Assert.Equal(3, udtStyle.HemlineSweep)
            For Each iLayer In {108, 112}
                Assert.Contains(SideLines(iLayer), Function(l) l.Dx > 0.5)
                AssertClosedOutline(gActiveCAD, "Tapered skirt, layer " & iLayer, iLayer, colSeams)
            Next
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' On the Classic skirt (unfitted: its waistband takes waist fit 3) a waist dart button and a hemline button
        ' redraft with no error, and the skirt keeps the length its Skirt Length box shows (the dart rule checks button 0,
        ' which the screen lacked; the hemline rule reads the length from cmbLength, the screen's cmbSkirtLength, and
        ' took off the centre back length as for a top)
        <Fact>
        Public Sub Skirts_WaistDartAndHemlineButtonsRedraftTheSkirtAtItsLength()
            OpenFromHome(Function(w) w.btnSkirts)
            Dim frm = My.MyProject.Forms.frmSkirts
            Assert.Equal(3, udtStyle.WaistFit)
            Dim dLength As Double = udtSetting.FinLength
            Assert.Equal(CInt(dLength).ToString(), frm.cmbSkirtLength.Text)
            KnitsStart.ClickOn(frm.optBWaistDarts2)
            KnitsStart.ClickOn(frm.optFWaistDarts2)
            Assert.Equal(0, udtStyle.NumBWaistDarts)
            Assert.Equal(0, udtStyle.NumFWaistDarts)
            frm.tabAll.SelectedTabPage = frm.tabAll.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage).First(Function(p) p.Text = "Details")
            Application.DoEvents()
            KnitsStart.ClickOn(frm.optHem1)
            Assert.Equal(1, udtStyle.HemlineTreatment)
            Assert.Equal(dLength, udtSetting.FinLength)
            For Each iLayer In {108, 112}
                AssertClosedOutline(gActiveCAD, "Classic skirt with a ruffle, layer " & iLayer, iLayer, colSeams)
            Next
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Skirts' length buttons draft the Classic skirt at the length its box shows (Mini 10 ... Floor 40 on the
        ' sample: they set SkirtFinLength, the knit skirts drafted at FinLength, 20 whatever the button)
        <Fact>
        Public Sub Skirts_LengthButtonsDraftTheSkirtAtItsLength()
            OpenFromHome(Function(w) w.btnSkirts)
            Dim frm = My.MyProject.Forms.frmSkirts
            For Each opt In {frm.optSkirtLength1, frm.optSkirtLength5}
                KnitsStart.ClickOn(opt)
                Dim dTop As Double = SideLines(108).Max(Function(l) l.Dy)
                Assert.True(Math.Abs(dTop - CDbl(frm.cmbSkirtLength.Text)) < 1, opt.Text & ": the side seam runs " & dTop & " for a length of " & frm.cmbSkirtLength.Text)
            Next
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' Each purse of the Accessories list drafts its closed pieces in the sizes its boxes show (the
        ' Barrel Purse, Muff Reticule, Tiered Scallops Purse and Scalloped Clutch took no sizes and drafted a dot or
        ' garbled scallops)
        <Fact>
        Public Sub Accessories_EachPurseDraftsClosedPiecesInTheSizesItsBoxesShow()
            OpenFromHome(Function(w) w.btnAccessories)
            Dim lst = My.MyProject.Forms.frmAccessories.lstMainStyles
            For Each sPurse In {"Barrel Purse", "Muff Reticule", "Tiered Scallops Purse", "Scalloped Clutch", "Clam Shell Purse", "Gathered Clutch"}
                lst.SelectedIndex = lst.FindStringExact(sPurse)
                KnitsStart.ClickOn(lst)
                Assert.Equal(sPurse, udtStyleText.UStyle)
                Assert.True(cmbAHeight.Enabled AndAlso udtAccess.Height > 0, sPurse & ": height " & udtAccess.Height)
                Assert.Equal(CInt(udtAccess.Height).ToString(), cmbAHeight.Text)
                If sPurse = "Barrel Purse" Then
                    Assert.True(cmbACircum.Enabled AndAlso udtAccess.Circum > 0, sPurse & ": circumference " & udtAccess.Circum)
                Else
                    Assert.True(cmbAWidth.Enabled AndAlso udtAccess.Width > 0, sPurse & ": width " & udtAccess.Width)
                End If
                Dim layers As New SortedSet(Of Integer)
                Dim lHandle As Long
                Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
                While bOK
                    If gActiveCAD.GetKind(lHandle) = 1 OrElse gActiveCAD.GetKind(lHandle) = 8 Then layers.Add(CInt(gActiveCAD.GetLayer(lHandle)))
                    bOK = gActiveCAD.NextValid(lHandle)
                End While
                Assert.NotEmpty(layers)
                AssertClosedPieces(gActiveCAD, sPurse, layers.ToArray())
            Next
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Dresses' dart buttons redraft with no error box, and the skirt tab's train buttons add the train to
        ' the dress skirt, each draft in place of the last (every dart button raised "Error 91:
        ' EnableTrainsByStyle", the screen had no train buttons)
        <Fact>
        Public Sub Dresses_DartButtonsRedraftAndTheSkirtTakesItsTrain()
            OpenFromHome(Function(w) w.btnDresses)
            Dim frm = My.MyProject.Forms.frmDresses
            For Each opt In {frm.optFDarts0, frm.optFDarts1, frm.optFDarts2, frm.optBDarts1, frm.optBDarts0}
                KnitsStart.ClickOn(opt)
                Assert.True(KnitsStart.Boxes.Count = 0, opt.Name & ": " & String.Join(" | ", KnitsStart.Boxes))
                AssertClosedOutline(gActiveCAD, "Classic dress, " & opt.Name, 100, colSeams)
            Next
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            Assert.Equal(5, giComponentFlag)
            Dim iSkirt As Integer = KnitsStart.EntityCount(gActiveCAD)
            AssertClosedPieces(gActiveCAD, "dress skirt", 108, 112)
            KnitsStart.ClickOn(TrainStyleBtns(2))
            Assert.Equal(2, udtStyle.TrainStyle)
            AssertClosedOutline(gActiveCAD, "dress skirt's train", 146, colSeams)
            KnitsStart.ClickOn(TrainStyleBtns(0))
            Assert.Equal(0, udtStyle.TrainStyle)
            Assert.Equal(iSkirt, KnitsStart.EntityCount(gActiveCAD))
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' On the Wrap Dress the French dart, which it offers, stays picked and drafted when a neckline is picked after
        ' it (the dart rule reset the darts it offers, so Scoop took French back to Side)
        <Fact>
        Public Sub Dresses_WrapDressKeepsItsFrenchDartAcrossANecklinePick()
            OpenFromHome(Function(w) w.btnDresses)
            Dim frm = My.MyProject.Forms.frmDresses
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Wrap Dress")
            KnitsStart.ClickOn(frm.lstMainStyles)
            Assert.Equal("Wrap Dress", udtStyleText.UStyle)
            KnitsStart.ClickOn(UFDartBtns(2))
            frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Scoop")
            KnitsStart.ClickOn(frm.lstFNeckStyles)
            Assert.Equal(2, udtStyle.FNeckline)
            Assert.True(udtStyle.FDarts = 2 AndAlso UFDartBtns(2).Checked AndAlso UFDartBtns(2).Enabled, "the Wrap Dress took " & udtStyleText.FDarts)
            AssertClosedPieces(gActiveCAD, "Wrap Dress, French dart, Scoop neckline", 100, 104)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Tops' Surplice and Band necklines keep the front closure each sets, Surplice and Band, and the Band's
        ' front and back draft closed (the closure rule reset it to Single Breasted as the neckline was picked)
        <Fact>
        Public Sub Tops_SurpliceAndBandNecklinesKeepTheirClosures()
            OpenFromHome(Function(w) w.btnBlouses)
            Dim lst = My.MyProject.Forms.frmBlouses.lstFNeckStyles
            For Each sNeck In {"Surplice", "Band"}
                lst.SelectedIndex = lst.FindStringExact(sNeck)
                KnitsStart.ClickOn(lst)
                Assert.Equal(sNeck, udtStyleText.UClosure)
            Next
            AssertClosedPieces(gActiveCAD, "Classic Top, Band neckline", 100, 104)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' Show Overlay on the Tops, Dresses and Skirts adds the sloper to the draft; Hide Overlay takes it off
        ' (the caption flipped and the draft was done again with nothing added)
        <Fact>
        Public Sub ShowOverlay_AddsTheSloperToTheDraft()
            For Each btn As Func(Of frmWelcome, Control) In {Function(w As frmWelcome) CType(w.btnBlouses, Control), Function(w As frmWelcome) CType(w.btnDresses, Control), Function(w As frmWelcome) CType(w.btnSkirts, Control)}
                OpenFromHome(btn)
                Dim frm As Form = My.MyProject.Forms.frmMain.MdiChildren.First(Function(f) f.Visible AndAlso f.Name <> "frmWelcome")
                Dim tbSloper = CType(frm.GetType().GetProperty("tbSloper", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(frm), DevExpress.XtraBars.BarItem)
                Dim iGarment As Integer = KnitsStart.EntityCount(gActiveCAD)
                Try
                    tbSloper.PerformClick()
                    Application.DoEvents()
                    Assert.Equal("Hide Overlay", tbSloper.Caption)
                    Assert.True(KnitsStart.EntityCount(gActiveCAD) > iGarment + 10, frm.Name & ": " & KnitsStart.EntityCount(gActiveCAD) & " against " & iGarment)
                Finally
                    If udtGlobal.ShowSloper Then tbSloper.PerformClick()
                End Try
                Application.DoEvents()
                Assert.Equal(iGarment, KnitsStart.EntityCount(gActiveCAD))
                Assert.Empty(KnitsStart.Boxes)
            Next
        End Sub

    End Class

End Namespace
