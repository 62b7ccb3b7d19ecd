Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The option numbers the screens' buttons and lists give: the front closures the style resets set, the
    ''' dress skirt styles and circle types the skirt tab drafts, the sleeve cuffs the cuff list offers, the toddler raglan
    ''' sleeve; each through the screen's own handlers as a user picks it.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenOptionNumberTests

        Private Shared Sub Click(c As Control)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        Private Shared Sub ClickItem(lst As DevExpress.XtraEditors.BaseListBoxControl, sItem As String)
            lst.SelectedItem = sItem
            Assert.Equal(sItem, lst.Text)
            Click(lst)
        End Sub

        Private Shared Function Items(lst As DevExpress.XtraEditors.BaseListBoxControl) As List(Of String)
            Return lst.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
        End Function

        ''' <summary>Peasant resets to No Closure and Dress Shirt to Button Placket: the number and the button checked.</summary>
        <Theory>
        <InlineData("Peasant", 0, "No Closure")>
        <InlineData("Dress Shirt", 8, "Button Placket")>
        Public Sub Tops_TheStyleTakesTheClosureItsButtonShows(sStyle As String, iClosure As Integer, sClosure As String)
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            ClickItem(frm.lstMainStyles, sStyle)
            Assert.Equal(iClosure, udtStyle.UClosure)
            Dim opt = CType(frm.Controls.Find("optClosure" & iClosure, True)(0), DevExpress.XtraEditors.CheckEdit)
            Assert.True(opt.Checked)
            Assert.Equal(sClosure, opt.Text)
            Assert.Equal(sClosure, udtStyleText.UClosure)
        End Sub

        ''' <summary>The layers a drawing's lines and arcs stand on and the front skirt's (layer 108) extent.</summary>
        Private Shared Function Outline(cad As CADEngine.NET.CADControl) As String
            Dim lstLayers As New SortedSet(Of Integer)
            Dim r As Double() = {Double.MaxValue, Double.MaxValue, Double.MinValue, Double.MinValue}
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                If cad.GetKind(lHandle) = KIND_LINE OrElse cad.GetKind(lHandle) = KIND_ARC Then
                    lstLayers.Add(CInt(cad.GetLayer(lHandle)))
                    If cad.GetLayer(lHandle) = 108 AndAlso cad.GetEntityExtents(lHandle, x0, y0, x1, y1) Then
                        r(0) = Math.Min(r(0), x0) : r(1) = Math.Min(r(1), y0) : r(2) = Math.Max(r(2), x1) : r(3) = Math.Max(r(3), y1)
                    End If
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return String.Join(" ", lstLayers) & String.Format(" {0:F2} x {1:F2}", r(2) - r(0), r(3) - r(1))
        End Function

        ''' <summary>
        ''' Each dress skirt style of the skirt tab drafts its own closed front piece (the outline alone, at no seam
        ''' allowance), not the Classic straight skirt's outline; the Circle and each Circle Type its own circle (whose
        ''' half-circle waist and hem the shape check takes for a circle).
        ''' </summary>
        <Fact>
        Public Sub Dresses_EachSkirtStyleAndCircleTypeDraftsItsOwnSkirt()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnDresses"), frmDresses)
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            frm.cmbSeams.SelectedIndex = frm.cmbSeams.Properties.Items.IndexOf(0.0)
            Application.DoEvents()
            ClickItem(frm.lstSkirtStyles, "Classic")
            Dim lstSeen As New List(Of String) From {Outline(frm.CAD1)}
            For Each sSkirt In {"Yoked", "Scarf Hem", "Tiered", "Handkerchief", "Flounced", "Chevron", "Asymmetrical", "Eight Panel", "Draped", "Circle"}
                ClickItem(frm.lstSkirtStyles, sSkirt)
                If sSkirt <> "Circle" Then PieceAssert.AssertClosedPieces(frm.CAD1, sSkirt & " skirt", 108)
                Assert.DoesNotContain(Outline(frm.CAD1), lstSeen)
                lstSeen.Add(Outline(frm.CAD1))
            Next
            For Each opt In {frm.optCircle2, frm.optCircle3, frm.optCircle4}
                Click(opt)
                Assert.Equal(CInt(opt.Tag), udtStyle.CircleType)
                Assert.DoesNotContain(Outline(frm.CAD1), lstSeen)
                lstSeen.Add(Outline(frm.CAD1))
            Next
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The Tops' cuff list for a Set In sleeve: the Tapered underarm takes the full list with Facing and Roll Up, the
        ''' Straight underarm on the Straight hem adds Casing; the Bishop sleeve takes Facing, the Ruffle sleeve Faced Zipper.
        ''' </summary>
        <Fact>
        Public Sub Tops_TheCuffListFollowsTheUnderarmSeamHemAndSleeve()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            ClickItem(frm.lstMainStyles, "Classic")
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            ClickItem(frm.lstSleeveStyles, "Set In")
            Assert.Equal(1, udtStyle.SleeveSeam)
            Assert.Equal(1, udtStyle.SleeveHemShape)
            Assert.Equal(23, Items(frm.lstSleeveCuffs).Count)
            Assert.Contains("Facing", Items(frm.lstSleeveCuffs))
            Assert.Contains("Roll Up", Items(frm.lstSleeveCuffs))
            Click(frm.optUnderarmSeam2)
            ClickItem(frm.lstSleeveStyles, "Set In")
            Assert.Contains("Casing", Items(frm.lstSleeveCuffs))
            ClickItem(frm.lstSleeveStyles, "Bishop")
            Assert.Contains("Facing", Items(frm.lstSleeveCuffs))
            ClickItem(frm.lstSleeveStyles, "Ruffle")
            Assert.DoesNotContain("Facing", Items(frm.lstSleeveCuffs))
            Assert.Contains("Faced Zipper", Items(frm.lstSleeveCuffs))
        End Sub

        ''' <summary>
        ''' The Toddlers' Raglan: the sleeve tab (its list locked, the toddler routine sets the raglan sleeve) drafts the raglan
        ''' sleeve (layer 120) with the front (100) it is cut with, not armhole facings.
        ''' </summary>
        <Fact>
        Public Sub Toddlers_TheRaglanSleeveTabDraftsTheRaglanSleeve()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                ClickItem(frm.lstMainStyles, "Raglan")
                frm.CAD1.ClearDrawing()
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                Assert.False(frm.lstSleeveStyles.Enabled)
                Assert.Equal(30, udtStyle.SleeveStyle)
                PieceAssert.AssertClosedPieces(frm.CAD1, "toddler raglan sleeve", 100, 120)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

        ''' <summary>
        ''' The Toddlers' Skirt drafts its straight skirt for the Straight and Tapered hem sweeps and its flared one for Flared,
        ''' and the Footies hem adds the footies to the Classic Pants.
        ''' </summary>
        <Fact>
        Public Sub Toddlers_TheHemSweepAndFootiesButtonsDraftTheirPieces()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                ChildrenStart.Boxes.Clear()
                ClickItem(frm.lstMainStyles, "Skirt")
                Dim Drafted = Function(opt As Control)
                                  Click(opt)
                                  Return ChildrenStart.EntityCount(frm.CAD1)
                              End Function
                Dim iStraight As Integer = Drafted(frm.optHemSweep1)
                Assert.True(iStraight > 0, "no straight skirt")
                Assert.Equal(iStraight, Drafted(frm.optHemSweep3))
                Dim iFlared As Integer = Drafted(frm.optHemSweep2)
                Assert.True(iFlared > 0 AndAlso iFlared <> iStraight, "no flared skirt")
                ClickItem(frm.lstMainStyles, "Classic Pants")
                Dim iPants As Integer = Drafted(frm.optHem0)
                Assert.True(Drafted(frm.optHem12) > iPants)
                Assert.Empty(ChildrenStart.Boxes)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

        ''' <summary>The Infants' Two Piece Dress takes the Circle skirt button's skirt and the Ruffle hem button's ruffle.</summary>
        <Fact>
        Public Sub Infants_TheSkirtAndHemButtonsDraftTheirPieces()
            ChildrenStart.SaveAndLoadChart("Kids Baby", "12 mo", 19, 19, 19)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnInfants"), frmInfants)
                ChildrenStart.Boxes.Clear()
                ClickItem(frm.lstMainStyles, "Two Piece Dress")
                Click(frm.optSkirt1)
                Dim iGathered As Integer = ChildrenStart.EntityCount(frm.CAD1)
                Click(frm.optSkirt2)
                Assert.Equal("Circle", udtStyleText.LStyle)
                Assert.NotEqual(iGathered, ChildrenStart.EntityCount(frm.CAD1))
                Dim iPlain As Integer = ChildrenStart.EntityCount(frm.CAD1)
                Click(frm.optHem1)
                Assert.Equal(1, udtStyle.HemlineTreatment)
                Assert.True(ChildrenStart.EntityCount(frm.CAD1) > iPlain)
                Assert.Empty(ChildrenStart.Boxes)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Baby")
            End Try
        End Sub

        ''' <summary>
        ''' The Dresses' bodice length buttons and the skirt list: Midriff offers Waist's list, Empire the thigh-length list
        ''' (Scarf Hem, no Tiered), Drop the knee-length one (no Yoked)
        ''' with the Straight waists' skirts; the closures and the waist fit pick their lists, each length its boxes.
        ''' </summary>
        <Fact>
        Public Sub Dresses_EachBodiceLengthOffersItsSkirtList()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnDresses"), frmDresses)
            Dim Pick = Function(opt As Control)
                           frm.tabAll.SelectedTabPage = frm.tabStyle
                           Click(opt)
                           frm.tabAll.SelectedTabPage = frm.tabSkirt
                           Application.DoEvents()
                           Return Items(frm.lstSkirtStyles)
                       End Function
            Dim lstWaist = Pick(frm.optBodLength1)
            Assert.Equal(lstWaist, Pick(frm.optBodLength2))
            Dim lstEmpire = Pick(frm.optBodLength3)
            Assert.Contains("Scarf Hem", lstEmpire)
            Assert.DoesNotContain("Tiered", lstEmpire)
            Assert.DoesNotContain("Yoked", Pick(frm.optBodLength4))
            ' Drop: the raised waist and waist styles; both Straight offer the block-waist skirts.
            Assert.True(frm.cmbRaiseWaist.Enabled And frm.optFWaistStyle1.Enabled)
            Pick(frm.optFWaistStyle1)
            Assert.Contains("Wrap", Pick(frm.optBWaistStyle1))
            Pick(frm.optBodLength0)
            Assert.True(frm.cmbLength.Enabled And Not frm.cmbSkirtLength.Enabled)
            ' Waist: Single Breasted drops Knife Pleats, Side Zipper offers Asymmetrical, Semi-Fitted no Box Pleats.
            Pick(frm.optBodLength1)
            Assert.DoesNotContain("Knife Pleats", Pick(frm.optClosure1))
            Assert.Contains("Asymmetrical", Pick(frm.optClosure5))
            Dim lstFit = Pick(frm.optWaistFit2)
            Assert.DoesNotContain("Box Pleats", lstFit)
            Assert.Contains("Tiered", lstFit)
        End Sub

    End Class

End Namespace
