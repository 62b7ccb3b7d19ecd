Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' The classic designers' component tabs (frmBlouses, frmDresses, frmJackets, frmJumpsuits, frmSheaths): a sleeve,
    ''' cuff, collar or pocket picked on its tab sets udtStyle/udtStyleText and drafts that piece into CAD1.
    ''' </summary>
    <Collection("Daywear")>
    Public Class ComponentTabTests

        ''' <summary>A click on a control, as Windows Forms raises it (OnClick).</summary>
        Private Shared Sub ClickOn(c As Control)
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(c, New Object() {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>Picks an entry of a list by its text and clicks it, as the user does.</summary>
        Private Shared Sub Pick(lst As DevExpress.XtraEditors.ImageListBoxControl, sName As String)
            lst.SelectedIndex = lst.FindStringExact(sName)
            Assert.True(lst.SelectedIndex >= 0, lst.Name & " lists no " & sName)
            ClickOn(lst)
        End Sub

        ''' <summary>Shows a tab page of the screen's style tabs, as a click on its header does.</summary>
        Private Shared Sub ShowTab(tab As DevExpress.XtraTab.XtraTabControl, page As DevExpress.XtraTab.XtraTabPage)
            tab.SelectedTabPage = page
            Application.DoEvents()
        End Sub

        ''' <summary>The piece labels ("Pattern: name") in CAD1.</summary>
        Private Shared Function PieceLabels() As List(Of String)
            Dim lst As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                If CAD1.GetKind(lHandle) = 7 AndAlso CAD1.GetTextString(lHandle).StartsWith("Pattern: ") Then lst.Add(CAD1.GetTextString(lHandle))
                bOK = CAD1.NextValid(lHandle)
            End While
            Return lst
        End Function

        <Fact>
        Public Sub Tops_ASleevePickedOnTheSleeveTabIsDraftedAndItsCuffsListed()
            DaywearStart.OpenForm("frmBlouses")
            Dim frm = My.MyProject.Forms.frmBlouses
            Try
                ShowTab(frm.tabAll, frm.tabSleeve)
                Assert.Equal(3, giComponentFlag)
                CAD1.ClearDrawing()
                Pick(frm.lstSleeveStyles, "Set In")
                Assert.Equal("Set In", udtStyleText.SleeveStyle)
                Assert.True(udtStyle.SleeveStyle > 0)
                Assert.True(PieceLabels().Any(Function(s) s.Contains("Sleeve")), String.Join(", ", PieceLabels()))
                ' The sleeve routine drives the screen's own hem circumference box (cmbSleeveHem in 013's layout)
                ' and goes on to list the cuffs (it stopped with "Error 91: SetSleeveStyles" before).
                Assert.Same(frm.cmbSleeveHem, cmbSleeveHemCir)
                Assert.Same(frm.cmbSleeveElbowCir, cmbSleeveElbowCir)
                Assert.True(frm.lstSleeveCuffs.ItemCount > 0)
            Finally
                ShowTab(frm.tabAll, frm.tabStyle)
            End Try
            Assert.Equal(1, giComponentFlag)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Dresses_APocketPickedOnThePocketTabTakesItsSizeAndIsDrafted()
            DaywearStart.OpenForm("frmDresses")
            Dim frm = My.MyProject.Forms.frmDresses
            Try
                ShowTab(frm.tabAll, frm.tabPocket)
                Assert.Equal(4, giComponentFlag)
                CAD1.ClearDrawing()
                frm.cmbPocket1.SelectedIndex = frm.cmbPocket1.Properties.Items.IndexOf("Patch")
                Application.DoEvents()
                Assert.Equal("Patch", udtStyleText.Pocket1)
                Assert.True(udtStyle.Pocket1 > 0)
                Assert.True(frm.cmbPktHeight1.Enabled)
                Assert.True(udtSetting.PktHeight1 > 0)
                Assert.True(DaywearStart.EntityCount(CAD1) > 0)
            Finally
                frm.cmbPocket1.SelectedIndex = 0
                ShowTab(frm.tabAll, frm.tabStyle)
            End Try
            Assert.Equal("No Pocket", udtStyleText.Pocket1)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The Pants' and Skirts' Pocket tab drafts the Slash pocket's welt and bag (layers 148, 149) in place of the garment.</summary>
        <Fact>
        Public Sub PantsAndSkirts_ThePocketTabsSlashDraftsItsPieces()
            For Each sForm In {"frmPants", "frmSkirts"}
                DaywearStart.OpenForm(sForm)
                Dim frm = My.MyProject.Forms.frmMain.MdiChildren.First(Function(f) f.Name = sForm)
                Dim Find = Function(sName As String) frm.Controls.Find(sName, True)(0)
                Dim tabAll = CType(Find("tabAll"), DevExpress.XtraTab.XtraTabControl)
                Try
                    ShowTab(tabAll, CType(Find("XtraTabPage4"), DevExpress.XtraTab.XtraTabPage))
                    ClickOn(Find("optLPocket8"))
                    Assert.Equal(8, udtStyle.LPocket)
                    Assert.Equal({148L, 149L}, DaywearStart.Entities(CAD1).Select(Function(e) e.Layer).Distinct().OrderBy(Function(l) l))
                Finally
                    ShowTab(tabAll, tabAll.TabPages(0))
                End Try
                Assert.Equal(5, giComponentFlag)
                Assert.True(DaywearStart.Messages.Count = 0, sForm & ": " & String.Join(" || ", DaywearStart.Messages))
            Next
        End Sub

        <Fact>
        Public Sub Jackets_ACuffPickedWithTheSleeveIsDrafted()
            DaywearStart.OpenForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            Try
                ShowTab(frm.tabAll, frm.tabSleeve)
                Pick(frm.lstSleeveStyles, "Set In")
                Pick(frm.lstSleeveCuffs, "No Cuff")
                Dim iSleeveOnly As Integer = DaywearStart.EntityCount(CAD1)
                Pick(frm.lstSleeveCuffs, "Barrel")
                Assert.Equal("Barrel", udtStyleText.SleeveCuff)
                Assert.True(udtStyle.SleeveCuff > 0)
                Assert.True(DaywearStart.EntityCount(CAD1) > iSleeveOnly)
            Finally
                ShowTab(frm.tabAll, frm.tabStyle)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Jumpsuits_AnotherSleevePickRedraftsTheSleeve()
            DaywearStart.OpenForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            Try
                ShowTab(frm.tabAll, frm.tabSleeve)
                Pick(frm.lstSleeveStyles, "Set In")
                Dim iSetIn As Integer = DaywearStart.EntityCount(CAD1)
                Pick(frm.lstSleeveStyles, "Darted Split")
                Assert.Equal("Darted Split", udtStyleText.SleeveStyle)
                Assert.NotEqual(iSetIn, DaywearStart.EntityCount(CAD1))
                ' The sleeve length buttons set the length option.
                ClickOn(frm.optSlvLength1)
                Assert.Equal(CInt(frm.optSlvLength1.Tag), udtStyle.SleeveLenOption)
            Finally
                ShowTab(frm.tabAll, frm.tabStyle)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The Sleeve tab's Cut On Cap redrafts the dress: the front a closed piece on its own layer, not open with its seams on the back's.</summary>
        <Fact>
        Public Sub Dresses_CutOnCapDraftsAClosedFrontApartFromTheBack()
            DaywearStart.OpenForm("frmWelcome")
            My.MyProject.Forms.frmWelcome.btnDresses.PerformClick()
            Dim frm = My.MyProject.Forms.frmDresses
            Try
                ShowTab(frm.tabAll, frm.tabSleeve)
                Pick(frm.lstSleeveStyles, "Cut On Cap")
                Assert.Equal(3, giComponentFlag)
                AssertClosedPieces(CAD1, "Dresses Cut On Cap", LAYER_UFRONT, LAYER_UBACK)
            Finally
                ShowTab(frm.tabAll, frm.tabStyle)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>A Raglan top's Sleeve tab drafts the raglan sleeve (as long as the sleeve, narrow at its neck edge), not the
        ''' Short Cap crescent; a Dolman top's redrafts the garment, its sleeves cut on, with no Slit sleeve beside it.</summary>
        <Fact>
        Public Sub Tops_RaglanSleeveTabDraftsTheRaglanSleeveAndDolmanNoSlitSleeve()
            DaywearStart.OpenForm("frmWelcome")
            My.MyProject.Forms.frmWelcome.btnBlouses.PerformClick()
            Dim frm = My.MyProject.Forms.frmBlouses
            Try
                Pick(frm.lstMainStyles, "Raglan")
                ShowTab(frm.tabAll, frm.tabSleeve)
                Dim pts As New List(Of RectangleF)
                Dim lHandle As Long, x0, y0, x1, y1 As Double
                Dim bOK As Boolean = CAD1.FirstValid(lHandle)
                While bOK
                    If CAD1.GetKind(lHandle) <> 7 AndAlso CAD1.GetEntityExtents(lHandle, x0, y0, x1, y1) Then pts.Add(RectangleF.FromLTRB(CSng(x0), CSng(y0), CSng(x1), CSng(y1)))
                    bOK = CAD1.NextValid(lHandle)
                End While
                Dim dHigh = pts.Max(Function(r) r.Bottom), dHeight = dHigh - pts.Min(Function(r) r.Top)
                Dim Span = Function(q As IEnumerable(Of RectangleF)) q.Max(Function(r) r.Right) - q.Min(Function(r) r.Left)
                Assert.True(dHeight > udtSetting.SleeveLength, "Raglan sleeve " & dHeight & " high, sleeve length " & udtSetting.SleeveLength)
                Assert.True(Span(pts.Where(Function(r) r.Top > dHigh - dHeight / 10)) < Span(pts) / 2, "Raglan sleeve: wide at its top " & Span(pts.Where(Function(r) r.Top > dHigh - dHeight / 10)) & " of " & Span(pts))
                ShowTab(frm.tabAll, frm.tabStyle)
                Pick(frm.lstMainStyles, "Dolman")
                ShowTab(frm.tabAll, frm.tabSleeve)
                Assert.False(PieceLabels().Any(Function(s) s.Contains("Sleeve")), String.Join(", ", PieceLabels()))
                AssertClosedPieces(CAD1, "Tops Dolman, Sleeve tab", LAYER_UFRONT, LAYER_UBACK)
            Finally
                ShowTab(frm.tabAll, frm.tabStyle)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Sheaths_ACollarPickedOnTheCollarTabIsDrafted()
            DaywearStart.OpenForm("frmSheaths")
            Dim frm = My.MyProject.Forms.frmSheaths
            Pick(frm.lstMainStyles, "Wrap Dress")
            Try
                ShowTab(frm.tabAll, frm.tabCollars)
                Assert.Equal(2, giComponentFlag)
                CAD1.ClearDrawing()
                Pick(frm.lstCollarStyles, "Shirt")
                Assert.Equal("Shirt", udtStyleText.CollarStyle)
                Assert.True(udtStyle.CollarStyle > 0)
                Assert.True(PieceLabels().Any(Function(s) s.Contains("Collar")), String.Join(", ", PieceLabels()))
            Finally
                ShowTab(frm.tabAll, frm.tabStyle)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub CollarBand_ACheckedBandStaysCheckedAndOpensItsSizes()
            ' The collar routine clears the band; the band's box redrafts without it, so checking the band is
            ' not undone (nor the routine run again from its own clearing, which overflowed the stack).
            DaywearStart.OpenForm("frmSheaths")
            Dim frm = My.MyProject.Forms.frmSheaths
            Pick(frm.lstMainStyles, "Wrap Dress")
            Try
                ShowTab(frm.tabAll, frm.tabCollars)
                Pick(frm.lstCollarStyles, "Shirt")
                frm.chkCollarBand.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.CollarBand)
                Assert.True(frm.chkCollarBand.Checked)
                Assert.True(frm.cmbCollarBandWidth.Enabled)
            Finally
                frm.chkCollarBand.Checked = False
                ShowTab(frm.tabAll, frm.tabStyle)
            End Try
            Assert.False(udtStyle.CollarBand)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
