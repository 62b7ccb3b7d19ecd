Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The classic screens' component lists and style tabs, each through the screen's own
    ''' handlers as a user picks it; the garment type numbers the screens set; toddler charts.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenComponentTests

        ''' <summary>Picks an item of a screen's list as the user clicks it.</summary>
        Private Shared Sub ClickItem(ByVal lst As DevExpress.XtraEditors.BaseListBoxControl, ByVal sItem As String)
            lst.SelectedItem = sItem
            Assert.Equal(sItem, lst.Text)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lst, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Tops_NecklineSleeveCuffCollarAndPocketArePickedFromTheirLists()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            ClickItem(frm.lstFNeckStyles, "Scoop")
            Assert.Equal(2, udtStyle.FNeckline)
            ' The sleeve tab fills its list for the style's armhole and drafts the sleeve picked from it.
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            Assert.Equal(3, giComponentFlag)
            Assert.True(frm.lstSleeveStyles.Enabled)
            Assert.Contains("Set In", frm.lstSleeveStyles.Items.Cast(Of Object).Select(Function(o) o.ToString))
            frm.CAD1.ClearDrawing()
            ClickItem(frm.lstSleeveStyles, "Set In")
            Assert.Equal(2, udtStyle.SleeveStyle)
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) > 0)
            ClickItem(frm.lstSleeveCuffs, "Band")
            Assert.Equal(3, udtStyle.SleeveCuff)
            ' The collar tab drafts the collar picked.
            frm.tabAll.SelectedTabPage = frm.tabCollar
            Application.DoEvents()
            Assert.Equal(2, giComponentFlag)
            ' The list offers the collars the (scoop) neckline takes.
            Dim sCollar As String = frm.lstCollarStyles.Items(1).ToString
            frm.CAD1.ClearDrawing()
            ClickItem(frm.lstCollarStyles, sCollar)
            Assert.Equal(sCollar, udtStyleText.CollarStyle)
            Assert.NotEqual(0, udtStyle.CollarStyle)
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) > 0)
            ' A pocket picked from the first pocket list.
            frm.tabAll.SelectedTabPage = frm.tabPocket
            Application.DoEvents()
            Assert.Equal(4, giComponentFlag)
            frm.cmbPocket1.SelectedIndex = 1
            Application.DoEvents()
            Assert.Equal(1, udtStyle.Pocket1)
            Assert.Equal(frm.cmbPocket1.Text, udtStyleText.Pocket1)
            ' Back on the style tab the bodice is drafted again.
            frm.tabAll.SelectedTabPage = frm.tabStyle
            Application.DoEvents()
            Assert.Equal(1, giComponentFlag)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>Width and height of the lines drafted (on one layer, where given).</summary>
        Private Shared Function DraftSize(cad As CADEngine.NET.CADControl, Optional iLayer As Integer = -1) As Double()
            Dim r As Double() = {Double.MaxValue, Double.MaxValue, Double.MinValue, Double.MinValue}
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                If cad.GetKind(lHandle) = KIND_LINE AndAlso (iLayer < 0 OrElse cad.GetLayer(lHandle) = iLayer) AndAlso cad.GetEntityExtents(lHandle, x0, y0, x1, y1) Then
                    r(0) = Math.Min(r(0), x0) : r(1) = Math.Min(r(1), y0) : r(2) = Math.Max(r(2), x1) : r(3) = Math.Max(r(3), y1)
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return {r(2) - r(0), r(3) - r(1)}
        End Function

        ''' <summary>
        ''' Option buttons named otherwise than the field they set (optClosure sets UClosure, optBodLength ULength), clicked
        ''' as the user clicks them: the field takes the button's number and the pieces are drafted again by it.
        ''' </summary>
        <Fact>
        Public Sub Options_TheClosureAndBodiceLengthButtonsRedraftThePieces()
            Dim OnClick = Sub(c As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            OnClick(frm.optClosure4)
            Assert.Equal(4, udtStyle.UClosure)
            Dim dZipper As Double = DraftSize(frm.CAD1)(0)
            ' The double-breasted front takes its wide extension beyond centre front.
            OnClick(frm.optClosure2)
            Assert.Equal(2, udtStyle.UClosure)
            Assert.True(DraftSize(frm.CAD1)(0) > dZipper + 1)
            Dim frmD = CType(ChildrenStart.OpenFromWelcome("btnDresses"), frmDresses)
            Application.DoEvents()
            OnClick(frmD.optBodLength1)
            Dim dWaist As Double = DraftSize(frmD.CAD1)(1)
            ' The empire bodice ends under the bust.
            OnClick(frmD.optBodLength3)
            Assert.Equal(3, udtStyle.ULength)
            Assert.True(DraftSize(frmD.CAD1)(1) < dWaist - 1)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>The Skirts screen's waistline, waist dart and inset pleat buttons, clicked as the user clicks them.</summary>
        <Fact>
        Public Sub Skirts_TheWaistlineAndDartButtonsRedraftThePieces()
            Dim OnClick = Sub(c As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnSkirts"), frmSkirts)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            ' The faced elastic waist opens the waist darts; two front darts are drafted.
            OnClick(frm.optWaist11)
            Assert.Equal(11, udtStyle.LWaist)
            Assert.True(frm.optFWaistDarts2.Enabled)
            Dim iOneDart As Integer = ChildrenStart.EntityCount(frm.CAD1)
            OnClick(frm.optFWaistDarts2)
            Assert.Equal(2, udtStyle.NumFWaistDarts)
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) > iOneDart)
            ' Without inset pleats the darts go back to one.
            OnClick(frm.optInsetPleats2)
            Assert.Equal(1, udtStyle.NumFWaistDarts)
            Assert.True(frm.optFWaistDarts1.Checked)
            ' The full elastic waist closes the darts and the closures.
            OnClick(frm.optWaist3)
            Assert.False(frm.optFWaistDarts1.Enabled)
            Assert.Equal(0, udtStyle.LClosure)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' Show Overlay (the toolbar's tbSloper) clicked on the Tops, Dresses, Jackets and Skirts screens: the draft is done
        ''' again with the sloper added over the garment, and Hide Overlay takes it off.
        ''' </summary>
        <Fact>
        Public Sub ShowOverlay_AddsTheSloperToTheDraft()
            For Each sButton In {"btnBlouses", "btnDresses", "btnJackets", "btnSkirts"}
                Dim frm As Form = ChildrenStart.OpenFromWelcome(sButton)
                Application.DoEvents()
                ChildrenStart.Boxes.Clear()
                Dim cad = CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
                Dim tbSloper = CType(frm.GetType().GetProperty("tbSloper", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(frm), DevExpress.XtraBars.BarItem)
                Dim iGarment As Integer = ChildrenStart.EntityCount(cad)
                Try
                    tbSloper.PerformClick()
                    Application.DoEvents()
                    Assert.Equal("Hide Overlay", tbSloper.Caption)
                    Assert.True(ChildrenStart.EntityCount(cad) > iGarment + 10, sButton & ": " & ChildrenStart.EntityCount(cad) & " against " & iGarment)
                Finally
                    If udtGlobal.ShowSloper Then tbSloper.PerformClick()
                End Try
                Application.DoEvents()
                Assert.Equal(iGarment, ChildrenStart.EntityCount(cad))
                Assert.Empty(ChildrenStart.Boxes)
            Next
        End Sub

        ''' <summary>
        ''' The Pants' and Skirts' Pocket tab drafts the pockets picked there (the Slash pocket's bag and welt, a Patch
        ''' picked from the Pocket 1 list) in place of the garment, and the Style tab drafts the garment again.
        ''' </summary>
        <Fact>
        Public Sub PantsAndSkirts_ThePocketTabDraftsThePocketsPicked()
            Dim OnClick = Sub(c As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            For Each sButton In {"btnPants", "btnSkirts"}
                Dim frm As Form = ChildrenStart.OpenFromWelcome(sButton)
                Application.DoEvents()
                ChildrenStart.Boxes.Clear()
                Dim Find = Function(sName As String) frm.Controls.Find(sName, True)(0)
                Dim cad = CType(Find("CAD1"), CADEngine.NET.CADControl)
                Dim tabAll = CType(Find("tabAll"), DevExpress.XtraTab.XtraTabControl)
                tabAll.SelectedTabPage = CType(Find("XtraTabPage4"), DevExpress.XtraTab.XtraTabPage)
                Application.DoEvents()
                Assert.Equal(4, giComponentFlag)
                OnClick(Find("optLPocket8"))
                Assert.Equal(8, udtStyle.LPocket)
                ' The pocket draft makes a block of each layer's piece, named by its layer: the welt 148, the bag 149.
                Assert.Equal({"148", "149"}, Blocks(cad))
                CType(Find("cmbPocket1"), DevExpress.XtraEditors.ComboBoxEdit).SelectedItem = "Patch"
                Application.DoEvents()
                Assert.Equal("Patch", udtStyleText.Pocket1)
                Assert.Contains("150", Blocks(cad))
                tabAll.SelectedTabPage = tabAll.TabPages(0)
                Application.DoEvents()
                Assert.Equal(5, giComponentFlag)
                Assert.Empty(Blocks(cad))
                Assert.Empty(ChildrenStart.Boxes)
            Next
        End Sub

        ''' <summary>
        ''' The Pants' Classic (darted slacks) drafts its front's waist as the Front Darts and Waistline buttons give it: a
        ''' closed front with no dart, two darts, or the Full Elastic casing.
        ''' </summary>
        <Fact>
        Public Sub Pants_TheFrontWaistFollowsTheDartAndWaistlineButtons()
            Dim OnClick = Sub(c As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnPants"), frmPants)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            Assert.Equal("Classic", udtStyleText.LStyle)
            Assert.Equal(0, udtStyle.NumFWaistDarts)
            PieceAssert.AssertClosedPieces(frm.CAD1, "Classic pants, no front dart", 108, 112)
            Dim iNoDart As Integer = ChildrenStart.EntityCount(frm.CAD1)
            OnClick(frm.optFWaistDarts2)
            Assert.Equal(2, udtStyle.NumFWaistDarts)
            PieceAssert.AssertClosedPieces(frm.CAD1, "Classic pants, two front darts", 108)
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) >= iNoDart + 4)
            OnClick(frm.optWaist3)
            Assert.Equal(3, udtStyle.LWaist)
            PieceAssert.AssertClosedPieces(frm.CAD1, "Classic pants, full elastic", 108, 112)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>The Jumpsuits' Overalls, Coveralls and Bib Top, picked from the style list, draft their front with the pants below it, near as long as the Classic's (the Overalls' bib starts below the shoulder).</summary>
        <Fact>
        Public Sub Jumpsuits_EachTopIsJoinedToItsPants()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnJumpsuits"), frmJumpsuits)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            Dim dClassic As Double = DraftSize(frm.CAD1, 100)(1)
            For Each sStyle In {"Overalls", "Coveralls", "Bib Top"}
                ClickItem(frm.lstMainStyles, sStyle)
                Assert.Equal(sStyle, udtStyleText.UStyle)
                Assert.True(DraftSize(frm.CAD1, 100)(1) > dClassic * 0.8, sStyle & ": " & DraftSize(frm.CAD1, 100)(1) & " against " & dClassic)
            Next
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The Jumpsuits' Princess pants (the Pants tab's style) draft their back's side seams, inseam and hem on the
        ''' pieces, none on layers 1-4, and set their hem buttons with no error box.
        ''' </summary>
        <Fact>
        Public Sub Jumpsuits_ThePrincessPantsBackSeamsLieOnTheirPieces()
            Dim OnClick = Sub(c As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnJumpsuits"), frmJumpsuits)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            ' At Waist Length the Pants tab offers the Princess pants.
            OnClick(frm.optBodLength1)
            frm.tabAll.SelectedTabPage = frm.tabPants
            Application.DoEvents()
            Assert.True(frm.optPStyle2.Enabled)
            OnClick(frm.optPStyle2)
            Assert.Equal("Princess", udtStyleText.LStyle)
            For i = 1 To 4
                Assert.True(DraftSize(frm.CAD1, i)(0) < 0, "a line on layer " & i)
            Next
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>The names of the blocks (symbols) in a drawing, sorted.</summary>
        Private Shared Function Blocks(cad As CADEngine.NET.CADControl) As String()
            Dim lst As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim sName As String = cad.GetSymbolName(lHandle)
                If Not String.IsNullOrEmpty(sName) Then lst.Add(sName)
                bOK = cad.NextValid(lHandle)
            End While
            Return lst.OrderBy(Function(n) n).ToArray()
        End Function

        ''' <summary>The Skirts' hem sweep buttons, clicked as the user clicks them: Flared widens the straight skirt's hem, Tapered narrows it.</summary>
        <Fact>
        Public Sub Skirts_TheHemSweepButtonsChangeTheHemWidth()
            Dim OnClick = Sub(c As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnSkirts"), frmSkirts)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            Assert.Equal("Straight", udtStyleText.LStyle)
            OnClick(frm.optHemSweep1)
            Dim dStraight As Double = HemWidth(frm.CAD1)
            OnClick(frm.optHemSweep2)
            Assert.Equal(2, udtStyle.HemlineSweep)
            Assert.True(HemWidth(frm.CAD1) > dStraight + 1, "Flared: " & HemWidth(frm.CAD1) & " against " & dStraight)
            OnClick(frm.optHemSweep3)
            Assert.Equal(3, udtStyle.HemlineSweep)
            Assert.True(HemWidth(frm.CAD1) < dStraight - 0.5, "Tapered: " & HemWidth(frm.CAD1) & " against " & dStraight)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        <Fact>
        Public Sub DressesAndJumpsuits_TheSkirtAndPantsTabsDraftTheirLowerPart()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnDresses"), frmDresses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            Assert.Equal(5, giComponentFlag)
            Dim iLStyle As Integer = udtStyle.LStyle
            Dim sSkirt As String = frm.lstSkirtStyles.Items(frm.lstSkirtStyles.Items.Count - 1).ToString
            ClickItem(frm.lstSkirtStyles, sSkirt)
            Assert.Equal(sSkirt, udtStyleText.LStyle)
            Assert.NotEqual(iLStyle, udtStyle.LStyle)
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) > 0)
            Dim frmJ = CType(ChildrenStart.OpenFromWelcome("btnJumpsuits"), frmJumpsuits)
            Application.DoEvents()
            frmJ.tabAll.SelectedTabPage = frmJ.tabPants
            Application.DoEvents()
            Assert.Equal(5, giComponentFlag)
            Assert.True(ChildrenStart.EntityCount(frmJ.CAD1) > 0)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The Dresses' skirt tab: the Gathered, Pleated and Box Pleats skirts picked from its list draft closed front and
        ''' back pieces of their own (outlines alone, at no seam allowance), each front wider than the Classic straight skirt's
        ''' by its gathers or pleats; the pleated one the same after the others.
        ''' </summary>
        <Fact>
        Public Sub Dresses_TheGatheredAndPleatedSkirtsDraftTheirOwnPieces()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnDresses"), frmDresses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            frm.cmbSeams.SelectedIndex = frm.cmbSeams.Properties.Items.IndexOf(0.0)
            Application.DoEvents()
            ClickItem(frm.lstSkirtStyles, "Classic")
            Dim dClassic As Double = DraftSize(frm.CAD1, 108)(0)
            Dim dPleated As New List(Of Double)
            For Each sSkirt In {"Gathered", "Pleated", "Box Pleats", "Pleated"}
                frm.CAD1.ClearDrawing()
                ClickItem(frm.lstSkirtStyles, sSkirt)
                PieceAssert.AssertClosedPieces(frm.CAD1, sSkirt & " skirt", 108, 112)
                Assert.True(DraftSize(frm.CAD1, 108)(0) > dClassic + 0.5, sSkirt & " skirt front no wider than the Classic")
                If sSkirt = "Pleated" Then dPleated.Add(DraftSize(frm.CAD1, 108)(0))
            Next
            ' The pleated skirt takes the dress's dimensions itself, not those the skirt drafted before it left.
            Assert.Equal(dPleated(0), dPleated(1), 3)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The Jackets' Convertible collar, a classic collar the toddler screen's collar dispatcher has no case for,
        ''' drafts its closed collar piece.
        ''' </summary>
        <Fact>
        Public Sub Jackets_TheConvertibleCollarDraftsItsPiece()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnJackets"), frmJackets)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabCollar
            Application.DoEvents()
            ClickItem(frm.lstCollarStyles, "Convertible")
            Assert.Equal(1, udtStyle.CollarStyle)
            PieceAssert.AssertClosedPieces(frm.CAD1, "Convertible collar", 116)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>The layers the lines and arcs of a drawing stand on.</summary>
        Private Shared Function PieceLayers(cad As CADEngine.NET.CADControl) As Integer()
            Dim lstLayers As New SortedSet(Of Integer)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetKind(lHandle) = KIND_LINE OrElse cad.GetKind(lHandle) = KIND_ARC Then lstLayers.Add(CInt(cad.GetLayer(lHandle)))
                bOK = cad.NextValid(lHandle)
            End While
            Return lstLayers.ToArray()
        End Function

        ''' <summary>
        ''' Each sleeve of the Tops' sleeve list drafts closed pieces of its own, those the toddler screen's dispatcher has
        ''' no case for too (Leg O Mutton, Bishop, Juliet, Cowl, Facing, Overarm Seam, Cut On Cap ...). Left out: Darted
        ''' Cap, whose back cap arc loops at the underarm for a child's small bicep, and Half Circle, drawn as a half circle.
        ''' </summary>
        <Fact>
        Public Sub Tops_EachSleeveOfTheListDraftsItsClosedPieces()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            Dim lstSleeves As List(Of String) = frm.lstSleeveStyles.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
            Assert.Contains("Overarm Seam", lstSleeves)
            For Each sSleeve In lstSleeves.Except({"No Sleeve", "Darted Cap", "Half Circle"})
                frm.CAD1.ClearDrawing()
                ClickItem(frm.lstSleeveStyles, sSleeve)
                Dim iLayers As Integer() = PieceLayers(frm.CAD1)
                Assert.True(iLayers.Length > 0, sSleeve & " sleeve: nothing drafted")
                PieceAssert.AssertClosedPieces(frm.CAD1, sSleeve & " sleeve", iLayers)
            Next
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' Each cuff of the Tops' cuff list (a set-in sleeve with a curved underarm) drafts its closed cuff on the cuff
        ''' layer 124, those the toddler screen's dispatcher has no case for too (Band, Western, Wing, Angled, Tab, Stand Out,
        ''' Petal, Tie, Pleated, French). Left out: the flounces, drafted as circles, the faced zipper, whose facing's arc
        ''' loops, Casing and Roll Up, which lengthen the sleeve itself, and the Facing, whose hem facing
        ''' (DrawSleeveHemFacing) the curved underarm leaves open.
        ''' </summary>
        <Fact>
        Public Sub Tops_EachCuffOfTheListDraftsItsClosedCuff()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            ClickItem(frm.lstSleeveStyles, "Set In")
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.optUnderarmSeam3, {EventArgs.Empty})
            Application.DoEvents()
            Dim lstCuffs As List(Of String) = frm.lstSleeveCuffs.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
            Assert.Contains("Western", lstCuffs)
            For Each sCuff In lstCuffs.Except({"No Cuff", "Flounce", "Offset Flounce", "Faced Zipper", "Casing", "Roll Up", "Facing"})
                frm.CAD1.ClearDrawing()
                ClickItem(frm.lstSleeveCuffs, sCuff)
                PieceAssert.AssertClosedPieces(frm.CAD1, sCuff & " cuff", 124)
            Next
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The Tops' collar list for the jewel neckline and single-breasted front: the Dress Shirt collar drafts its collar
        ''' (layer 116) on its stand (117), and the Stand/Fall collar, whose stand lies below the neck seam, is closed at centre
        ''' back (No Closure: cut on the fold across both halves).
        ''' </summary>
        <Fact>
        Public Sub Tops_TheDressShirtAndStandFallCollarsDraftClosedPieces()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabCollar
            Application.DoEvents()
            frm.CAD1.ClearDrawing()
            ClickItem(frm.lstCollarStyles, "Dress Shirt")
            Assert.Equal(42, udtStyle.CollarStyle)
            PieceAssert.AssertClosedPieces(frm.CAD1, "Dress Shirt collar", 116, 117)
            frm.CAD1.ClearDrawing()
            ClickItem(frm.lstCollarStyles, "Stand/Fall")
            Assert.Equal(0, udtStyle.BClosure)
            PieceAssert.AssertClosedPieces(frm.CAD1, "Stand/Fall collar", 116)
            ' Its centre back (x = 0) runs from the stand's edge to the fall's, CollarWidth either side of the neck seam.
            Dim dCb As New List(Of Double)
            Dim lHandle As Long
            Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                If frm.CAD1.GetLayer(lHandle) = 116 AndAlso frm.CAD1.GetKind(lHandle) = KIND_LINE Then
                    frm.CAD1.GetPoint(lHandle, 0, x0, y0)
                    frm.CAD1.GetPoint(lHandle, 1, x1, y1)
                    If Math.Abs(x0) < 0.01 AndAlso Math.Abs(x1) < 0.01 Then dCb.AddRange({y0, y1})
                End If
                bOK = frm.CAD1.NextValid(lHandle)
            End While
            Assert.True(dCb.Count > 0 AndAlso dCb.Min() <= -udtSetting.CollarWidth AndAlso dCb.Max() >= udtSetting.CollarWidth, "Stand/Fall collar: centre back " & String.Join(", ", dCb))
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' The Tops' Sport Hood on the print screen: its side, centre and brim become pieces (blocks) as CreateBlocks makes
        ''' them of layers 100-300 (kind 14, a symbol a layer); no loose line of the hood is left.
        ''' </summary>
        <Fact>
        Public Sub Print_TheSportHoodIsMadeOfItsPieces()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            frm.tabAll.SelectedTabPage = frm.tabCollar
            Application.DoEvents()
            ClickItem(frm.lstCollarStyles, "Sport Hood")
            Assert.Equal(39, udtStyle.CollarStyle)
            ChildrenStart.SaveTestStyle("Kids_Print_Hood")
            GarmentToolbars("tbPrint")
            Application.DoEvents()
            Dim lst = My.MyProject.Forms.frmStyleName
            lst.lstStyles.SelectedItem = "Kids_Print_Hood"
            lst.btnOK.PerformClick()
            Application.DoEvents()
            Dim cad = My.MyProject.Forms.frmPrint.CADCollar
            Dim pieces As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                pieces.Add(CInt(cad.GetKind(lHandle)) & " on " & cad.GetLayer(lHandle))
                bOK = cad.NextValid(lHandle)
            End While
            My.MyProject.Forms.frmPrint.btnBack.PerformClick()
            Application.DoEvents()
            DeleteStyleRecord()
            Assert.Equal({"14 on 116", "14 on 117", "14 on 177"}, pieces)
        End Sub

        ''' <summary>
        ''' Jackets opened as the first screen after the start: no skirt screen has bound its length
        ''' buttons yet; the jacket's length options are its own (GarmentType.Jacket is the screen's 4).
        ''' </summary>
        <Fact>
        Public Sub Jackets_OpenFirstWithoutAnError()
            Array.Clear(SkirtLengthBtns, 0, SkirtLengthBtns.Length)
            ChildrenStart.Boxes.Clear()
            ChildrenStart.OpenFromWelcome("btnJackets")
            Application.DoEvents()
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>
        ''' Dresses opened before any screen with a pants gusset box: the screen takes the dress branches of the
        ''' style settings, not the leotard's (which reads that box), so no error is logged.
        ''' </summary>
        <Fact>
        Public Sub Dresses_OpenWithoutASilentError()
            ' The install folder, where the program logs (the test runner may load a shadow copy).
            Dim sLog As String = IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath), "messages.txt")
            ChildrenStart.OpenGarmentForm("frmBlouses")
            If IO.File.Exists(sLog) Then IO.File.Delete(sLog)
            chkPantGusset = Nothing
            ChildrenStart.OpenFromWelcome("btnDresses")
            Application.DoEvents()
            Assert.False(IO.File.Exists(sLog) AndAlso IO.File.ReadAllText(sLog).Contains("EnableUpperStyleSettings"))
        End Sub

        ''' <summary>
        ''' A chart saved with a toddler age ("2 T") or an infant age ("12 mo") from the list is that kind of chart when it is
        ''' loaded, and the welcome screen's Toddlers or Infants button opens its screen full size (the screens are auto-sized
        ''' in the designer, which under Mono shrank them to 8 x 52 and resized them without end) with its first style drafted.
        ''' </summary>
        <Theory>
        <InlineData("2 T", "btnToddlers", "frmToddlers")>
        <InlineData("12 mo", "btnInfants", "frmInfants")>
        Public Sub ToddlerAndInfantCharts_OpenTheirScreenFullSizeWithADraft(sAge As String, sButton As String, sForm As String)
            ChildrenStart.SaveAndLoadChart("Kids Small", sAge, 21, 20, 21)
            Try
                Assert.True(gbToddlerChart Or gbInfantChart)
                ChildrenStart.Boxes.Clear()
                Dim frm As Form = ChildrenStart.OpenFromWelcome(sButton)
                Assert.Equal(sForm, frm.Name)
                Application.DoEvents()
                Assert.True(frm.Width > 1000 AndAlso frm.Height > 600, String.Format("{0} is {1} x {2}", sForm, frm.Width, frm.Height))
                Assert.True(ChildrenStart.EntityCount(CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)) > 0)
                Assert.Empty(ChildrenStart.Boxes)
                frm.Close()
            Finally
                ChildrenStart.DropChart("Kids Small")
            End Try
            Assert.False(gbToddlerChart Or gbInfantChart)
        End Sub

        ''' <summary>
        ''' The band neckline's facing (layer 129) with the Round Front hem: its round front corner (the facing's arcs) sits at
        ''' the facing's end, the hem FinLength below the neck line's zero, where the hem line it joins starts, not up by the zero.
        ''' </summary>
        <Fact>
        Public Sub Tops_TheRoundFrontBandNeckFacingTurnsItsCornerAtTheHem()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Dim iHemShape As Integer = udtStyle.HemShape
            Try
                udtStyle.HemShape = 6
                gActiveCAD = frm.CAD1
                frm.CAD1.ClearDrawing()
                modShawlCollars.BandNeckFacing()
                Dim iArcs As Integer = 0
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    Dim x0, y0, x1, y1 As Double
                    If frm.CAD1.GetLayer(lHandle) = 129 AndAlso frm.CAD1.GetKind(lHandle) = KIND_ARC AndAlso frm.CAD1.GetEntityExtents(lHandle, x0, y0, x1, y1) Then
                        iArcs += 1
                        Assert.InRange(y0, -udtSetting.FinLength - 1, -udtSetting.FinLength + 0.5)
                        Assert.InRange(y1, -udtSetting.FinLength + 2, -udtSetting.FinLength + 4)
                    End If
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                Assert.True(iArcs > 0)
            Finally
                udtStyle.HemShape = iHemShape
            End Try
        End Sub

        ''' <summary>
        ''' The turn, in radians, of the band's back neck line (from the neck point, gdBNeckLength long) off the line
        ''' from the centre front neck at the extension through the neck point.
        ''' </summary>
        Private Shared Function BandBackNeckTurn(cad As CADEngine.NET.CADControl) As Double
            Dim dFExt, dBExt As Double
            GetExtensions(dFExt, dBExt)
            Dim dx0 As Double = gdpFNeckPt.X - dFExt, dy0 As Double = gdpFNeckPt.Y - (udtMeas.Cf - udtSetting.FNeckDepth)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                If cad.GetKind(lHandle) = 1 AndAlso cad.GetPoint(lHandle, 0, x0, y0) AndAlso cad.GetPoint(lHandle, 1, x1, y1) Then
                    ' A piece's outline may hold the line either way round.
                    If Math.Abs(x1 - gdpFNeckPt.X) < 0.0001 AndAlso Math.Abs(y1 - gdpFNeckPt.Y) < 0.0001 Then
                        x1 = x0 : y1 = y0
                    ElseIf Math.Abs(x0 - gdpFNeckPt.X) >= 0.0001 OrElse Math.Abs(y0 - gdpFNeckPt.Y) >= 0.0001 Then
                        x1 = Double.NaN
                    End If
                    x1 -= gdpFNeckPt.X : y1 -= gdpFNeckPt.Y
                    If Math.Abs(Math.Sqrt(x1 ^ 2 + y1 ^ 2) - gdBNeckLength) < 0.0001 Then Return Math.Atan2(dx0 * y1 - dy0 * x1, dx0 * x1 + dy0 * y1)
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return Double.NaN
        End Function

        ''' <summary>
        ''' The band neckline and its facing have no roll: after a Shelley neckline or facing (whose roll is -0.5) their
        ''' back neck line still runs straight on from the centre front neck through the neck point.
        ''' </summary>
        <Fact>
        Public Sub Tops_TheBandNecklineTakesNoRollLeftByAShelleyNeckline()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            gActiveCAD = frm.CAD1
            Try
                frm.CAD1.ClearDrawing()
                modShawlCollars.ShelleyNeckline(100, colUFront)
                frm.CAD1.ClearDrawing()
                modShawlCollars.BandNeckline(udtSetting.FinLength)
                Assert.Equal(0.0, BandBackNeckTurn(frm.CAD1), 4)
                modShawlCollars.ShelleyNecklineFacing()
                frm.CAD1.ClearDrawing()
                modShawlCollars.BandNeckFacing()
                Assert.Equal(0.0, BandBackNeckTurn(frm.CAD1), 4)
            Finally
                frm.CAD1.ClearDrawing()
            End Try
        End Sub

        ''' <summary>How far the waist of a yoke piece (its lines and arcs on the layer) rises at the side above the centre waist.</summary>
        Private Shared Function YokeWaistRise(cad As CADEngine.NET.CADControl, lLayer As Long) As Double
            Dim dMinY As Double = Double.MaxValue, dMaxY As Double = Double.MinValue
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim k As Long = cad.GetKind(lHandle)
                If cad.GetLayer(lHandle) = lLayer AndAlso (k = 1 OrElse k = 8) Then
                    For i = 0 To 2
                        Dim x, y As Double
                        If cad.GetPoint(lHandle, i, x, y) Then dMinY = Math.Min(dMinY, y) : dMaxY = Math.Max(dMaxY, y)
                    Next
                End If
                bOK = cad.NextValid(lHandle)
            End While
            ' The centre edge runs the yoke depth down from the waist to the lowest point.
            Return dMaxY - (dMinY + udtSetting.LYokeDepth)
        End Function

        ''' <summary>
        ''' The yoked pants' back yoke and facing (layer 139) closes the back dart: its waist rises at the side by a
        ''' fraction of an inch, and with a back dart twice as long (half the angle) about half as much.
        ''' </summary>
        <Fact>
        Public Sub Pants_TheBackYokeClosesTheBackDart()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnPants"), frmPants)
            gActiveCAD = frm.CAD1
            Dim dSeam As Double = udtSetting.SeamAll, dLength As Double = udtSetting.LBDartLength
            Try
                udtSetting.SeamAll = 0
                frm.CAD1.ClearDrawing()
                StraightDartedYokePantFront()
                StraightDartedYokePantBack()
                Dim dBack As Double = YokeWaistRise(frm.CAD1, 139)
                Assert.InRange(dBack, 0.25, 1.0)
                udtSetting.LBDartLength = 2 * dLength
                frm.CAD1.ClearDrawing()
                StraightDartedYokePantFront()
                StraightDartedYokePantBack()
                Assert.InRange(YokeWaistRise(frm.CAD1, 139), 0.4 * dBack, 0.6 * dBack)
            Finally
                udtSetting.SeamAll = dSeam : udtSetting.LBDartLength = dLength
                frm.CAD1.ClearDrawing()
            End Try
        End Sub

    End Class

End Namespace
