' These tests click the Sheaths screen's dart-style, hemline godet, train and overlay controls and
' check the resulting draft in CAD1 by layer, entity kind and extents. They also open several
' collections and the Skirts screen and check that their opening drafts close. Each option test
' records a baseline measure before clicking and compares against it afterwards. It then clicks
' the default option back in Finally and checks that the option's layer is empty again, so the
' shared draft ends where it began. Drawn and Piece both walk CAD1 per layer; Piece keeps only
' lines and arcs, which is why circle checks read DaywearStart.Entities directly.
Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' The Sheaths screen's dart-style, godet and train buttons and the Show Overlay button, clicked as a user
    ''' does on the screen opened through its home button, and the collections' and the Skirts'
    ''' opening drafts.
    ''' </summary>
    <Collection("Daywear")>
    Public Class SheathOptionTests

        ''' <summary>
        ''' These are the layers the godet, train, overlay and train template are expected on; they
        ''' must match the layers the drafting code writes to.
        ''' </summary>
        Private Const LAYER_GODET As Integer = 142
        Private Const LAYER_TRAIN As Integer = 146
        Private Const LAYER_SLOPER As Integer = 195
        Private Const LAYER_TEMPLATE As Integer = 200
        ''' <summary>
        ''' Compared with an entity's Kind. Piece filters circles out, so circle checks read
        ''' DaywearStart.Entities directly.
        ''' </summary>
        Private Const KIND_CIRCLE As Long = 3

        Private Shared Function OpenSheaths() As frmSheaths
            DaywearStart.OpenForm("frmWelcome")
            ' The Sheaths screen is reached through the welcome screen's btnToddlers, as a user
            ' does.
            My.MyProject.Forms.frmWelcome.btnToddlers.PerformClick()
            Application.DoEvents()
            Return My.MyProject.Forms.frmSheaths
        End Function

        ''' <summary>The extents (Top the lowest Y) of the entities drawn on a layer, not those a move erased.</summary>
        Friend Shared Function Drawn(iLayer As Integer) As List(Of RectangleF)
            Dim lst As New List(Of RectangleF)
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                Dim xLL, yLL, xUR, yUR As Double
                ' Extents are read for every entity but kept only when the layer matches.
                CAD1.GetEntityExtents(lHandle, xLL, yLL, xUR, yUR)
                ' FromLTRB is given yLL as its top, so Top holds the lowest Y. The values are
                ' converted to Single, which is precise enough for the margins of 1 and 9 used
                ' below.
                If CAD1.GetLayer(lHandle) = iLayer Then lst.Add(RectangleF.FromLTRB(CSng(xLL), CSng(yLL), CSng(xUR), CSng(yUR)))
                bOK = CAD1.NextValid(lHandle)
            End While
            Return lst
        End Function

        ''' <summary>The lines and arcs of a piece.</summary>
        Private Shared Function Piece(iLayer As Integer) As List(Of (Kind As Long, Layer As Long, XLL As Double, YLL As Double, XUR As Double, YUR As Double))
            ' Both conditions must hold: the entity is on the layer, and it is a line or an arc.
            Return DaywearStart.Entities(CAD1).Where(Function(e) e.Layer = iLayer AndAlso (e.Kind = KIND_LINE OrElse e.Kind = KIND_ARC)).ToList()
        End Function

        <Fact>
        Public Sub SheathDartStyles_CurvedAndGathersChangeTheDraftAsTheirCaptionsSay()
            Dim frm = OpenSheaths()
            ' These are baselines on the default draft. Arc counts show curved darts being added.
            ' The front's smallest X and the back's largest X show flare, measured as the front
            ' reaching further left and the back further right.
            Dim iFrontArcs As Integer = Piece(LAYER_UFRONT).Where(Function(e) e.Kind = KIND_ARC).Count()
            Dim iBackArcs As Integer = Piece(LAYER_UBACK).Where(Function(e) e.Kind = KIND_ARC).Count()
            Dim dFrontHem As Double = Piece(LAYER_UFRONT).Min(Function(e) e.XLL)
            Dim dBackHem As Double = Piece(LAYER_UBACK).Max(Function(e) e.XUR)
            ' Curved darts: the dart legs become curves.
            DispatcherTests.ClickOn(frm.optFDartStyle1)
            Assert.Equal(1, udtStyle.FDartShape)
            Assert.True(Piece(LAYER_UFRONT).Where(Function(e) e.Kind = KIND_ARC).Count() > iFrontArcs, "Front Curved drafts no curved dart")
            AssertClosedPieces(CAD1, "Sheaths Classic, front darts curved", LAYER_UFRONT, LAYER_UBACK)
            DispatcherTests.ClickOn(frm.optFDartStyle0)
            ' Going back to straight darts must restore the exact baseline arc count, so no curved
            ' leg is left behind.
            Assert.Equal(iFrontArcs, Piece(LAYER_UFRONT).Where(Function(e) e.Kind = KIND_ARC).Count())
            DispatcherTests.ClickOn(frm.optBDartStyle1)
            Assert.Equal(1, udtStyle.BDartShape)
            Assert.True(Piece(LAYER_UBACK).Where(Function(e) e.Kind = KIND_ARC).Count() > iBackArcs, "Back Curved drafts no curved dart")
            AssertClosedPieces(CAD1, "Sheaths Classic, back darts curved", LAYER_UFRONT, LAYER_UBACK)
            DispatcherTests.ClickOn(frm.optBDartStyle0)
            ' Gathers, front or back: the darts' fullness goes into the gathered front and back, flared to the hem.
            For Each opt In {frm.optFDartStyle2, frm.optBDartStyle2}
                DispatcherTests.ClickOn(opt)
                ' Or is used because each pass sets only one of the shapes to 2; the other was
                ' clicked back to 0 at the end of the previous pass.
                Assert.True(udtStyle.FDartShape = 2 Or udtStyle.BDartShape = 2)
                ' The margin of 1 means gathers must flare the piece by more than a unit, not just
                ' move it by rounding.
                Assert.True(Piece(LAYER_UFRONT).Min(Function(e) e.XLL) < dFrontHem - 1, opt.Name & ": the front is not flared")
                Assert.True(Piece(LAYER_UBACK).Max(Function(e) e.XUR) > dBackHem + 1, opt.Name & ": the back is not flared")
                AssertClosedPieces(CAD1, "Sheaths Classic, " & opt.Name, LAYER_UFRONT, LAYER_UBACK)
                ' Resets whichever gathers option this pass set.
                DispatcherTests.ClickOn(If(opt Is frm.optFDartStyle2, frm.optFDartStyle0, frm.optBDartStyle0))
            Next
            ' After both resets the front's extent must equal the baseline exactly.
            Assert.Equal(dFrontHem, Piece(LAYER_UFRONT).Min(Function(e) e.XLL))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub HemlineGodets_EachGodetStyleDraftsItsGodet()
            Dim frm = OpenSheaths()
            Try
                DispatcherTests.ClickOn(frm.optHem6)
                Assert.Equal(6, udtStyle.HemlineTreatment)
                ' Hemline treatment 6 must enable the semi-circle and circle godet styles.
                Assert.True(frm.optGodetStyle2.Enabled AndAlso frm.optGodetStyle3.Enabled)
                ' GodetHeight is read once, after godets are on, and every size check below uses
                ' it.
                Dim dHeight As Double = udtSetting.GodetHeight
                ' Triangle: a wedge GodetHeight high.
                Assert.Contains("Pattern: Godet on layer " & LAYER_GODET, DispatcherTests.PieceLabels())
                AssertClosedPieces(CAD1, "Sheaths Classic, triangle godet", LAYER_GODET)
                ' The default triangle godet is a closed piece with no circle.
                Assert.DoesNotContain(DaywearStart.Entities(CAD1), Function(e) e.Layer = LAYER_GODET AndAlso e.Kind = KIND_CIRCLE)
                ' Semi-Circle: a half circle of radius GodetHeight over its straight edge.
                DispatcherTests.ClickOn(frm.optGodetStyle2)
                Assert.Equal(2, udtStyle.GodetStyle)
                ' The half circle's arc must span 2h across and h up, within 0.01. For example, h
                ' = 4 gives extents of 8 by 4.
                Assert.Contains(Piece(LAYER_GODET), Function(e) e.Kind = KIND_ARC AndAlso Math.Abs(e.XUR - e.XLL - 2 * dHeight) < 0.01 AndAlso Math.Abs(e.YUR - e.YLL - dHeight) < 0.01)
                ' Circle: a whole circle of radius GodetHeight.
                DispatcherTests.ClickOn(frm.optGodetStyle3)
                Assert.Equal(3, udtStyle.GodetStyle)
                ' The whole circle must span 2h, and no arc may remain from the semi-circle.
                Assert.Contains(DaywearStart.Entities(CAD1), Function(e) e.Layer = LAYER_GODET AndAlso e.Kind = KIND_CIRCLE AndAlso Math.Abs(e.XUR - e.XLL - 2 * dHeight) < 0.01)
                Assert.Empty(Piece(LAYER_GODET).Where(Function(e) e.Kind = KIND_ARC))
            Finally
                ' Hem 0 must take the godet away; the check after Finally runs even when an assert
                ' above fails.
                DispatcherTests.ClickOn(frm.optHem0)
            End Try
            Assert.DoesNotContain(DaywearStart.Entities(CAD1), Function(e) e.Layer = LAYER_GODET)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub DetachableTrain_DraftsTheTrainWithItsWaistButtons()
            Dim frm = OpenSheaths()
            ' The train's waist options stay disabled until a train style is picked, and again
            ' after it is removed (the final check).
            Assert.False(frm.optTrainWaist2.Enabled OrElse frm.optTrainWaist3.Enabled)
            Try
                DispatcherTests.ClickOn(frm.optTrain2)
                Assert.Equal(2, udtStyle.TrainStyle)
                Assert.True(frm.optTrainWaist2.Enabled AndAlso frm.optTrainWaist3.Enabled AndAlso frm.optTrainHem2.Enabled)
                Assert.Contains("Pattern: Train on layer " & LAYER_TRAIN, DispatcherTests.PieceLabels())
                AssertClosedPieces(CAD1, "Sheaths Classic, detachable train", LAYER_TRAIN)
                ' Its template lies clear of the front, and a Train Length picked lengthens the train.
                Assert.True(Drawn(LAYER_TEMPLATE).Min(Function(e) e.Left) > Drawn(LAYER_UFRONT).Max(Function(e) e.Right), "the train's template lies on the front")
                Dim dHem As Double = Drawn(LAYER_TRAIN).Min(Function(e) e.Top)
                ' The combo item is looked up by value, so the list must hold the current
                ' TrainLength + 10. For example, a length of 20 selects the item 30.
                frm.cmbTrainLength.SelectedIndex = frm.cmbTrainLength.Properties.Items.IndexOf(udtSetting.TrainLength + 10)
                Application.DoEvents()
                ' A train 10 longer must reach more than 9 lower, since Top is the lowest Y.
                Assert.True(Drawn(LAYER_TRAIN).Min(Function(e) e.Top) < dHem - 9, "Train Length changes no train")
                ' This is the width of the fitted train, the default waist, used to show that
                ' pleats and gathers widen it.
                Dim dFitted As Double = Piece(LAYER_TRAIN).Max(Function(e) e.XUR)
                ' Pleated: three pleats' width more at the waist, the pleats marked on it.
                DispatcherTests.ClickOn(frm.optTrainWaist2)
                Assert.Equal(2, udtStyle.TrainWaist)
                ' The pleated waist marks its pleats with circles on the train layer.
                Assert.Contains(DaywearStart.Entities(CAD1), Function(e) e.Layer = LAYER_TRAIN AndAlso e.Kind = KIND_CIRCLE)
                Assert.True(Piece(LAYER_TRAIN).Max(Function(e) e.XUR) > dFitted + 1, "the pleated train is no wider")
                AssertClosedPieces(CAD1, "Sheaths Classic, pleated train", LAYER_TRAIN)
                ' Gathered: the waist gathered to the quarter waist.
                DispatcherTests.ClickOn(frm.optTrainWaist3)
                Assert.Equal(3, udtStyle.TrainWaist)
                Assert.True(Piece(LAYER_TRAIN).Max(Function(e) e.XUR) > dFitted + 1, "the gathered train is no wider")
                AssertClosedPieces(CAD1, "Sheaths Classic, gathered train", LAYER_TRAIN)
            Finally
                DispatcherTests.ClickOn(frm.optTrain0)
            End Try
            Assert.DoesNotContain(DaywearStart.Entities(CAD1), Function(e) e.Layer = LAYER_TRAIN)
            Assert.False(frm.optTrainWaist2.Enabled)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub ShowOverlay_AddsTheSheathSloperAndHideOverlayTakesItAway()
            Dim frm = OpenSheaths()
            Assert.DoesNotContain(DaywearStart.Entities(CAD1), Function(e) e.Layer = LAYER_SLOPER)
            Try
                ' The overlay button toggles udtGlobal.ShowSloper and its caption.
                frm.tbSloper.PerformClick()
                Application.DoEvents()
                Assert.True(udtGlobal.ShowSloper)
                Assert.Equal("Hide Overlay", frm.tbSloper.Caption)
                AssertClosedPieces(CAD1, "Sheaths Classic, overlay", LAYER_SLOPER, LAYER_UFRONT, LAYER_UBACK)
            Finally
                ' It is clicked again only while the overlay is shown, so a failed first click is
                ' not turned into showing the overlay.
                If udtGlobal.ShowSloper Then frm.tbSloper.PerformClick()
                Application.DoEvents()
            End Try
            Assert.DoesNotContain(DaywearStart.Entities(CAD1), Function(e) e.Layer = LAYER_SLOPER)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The piece's centre line (its vertical lines on the centre front or back side) runs down to its cut hem.</summary>
        Private Shared Sub AssertCentreLineToHem(sDraft As String, iLayer As Integer)
            Dim lst = Piece(iLayer)
            ' The centre is at X = 0 on the front and skirt layers and at the piece's largest X on
            ' the back.
            Dim dCentre As Double = If(iLayer = LAYER_UBACK, lst.Max(Function(e) e.XUR), 0.0)
            ' This keeps lines whose two ends both lie within 0.05 of the centre X and takes their
            ' lowest Y. If no such line exists, Min throws, and the test fails there.
            Dim dLowest As Double = lst.Where(Function(e) e.Kind = KIND_LINE AndAlso Math.Abs(e.XLL - dCentre) < 0.05 AndAlso Math.Abs(e.XUR - dCentre) < 0.05).Min(Function(e) e.YLL)
            ' The centre line must reach within 0.04 of the piece's lowest point. For example,
            ' with the hem at -30.00, a line ending at -29.98 passes and one ending at -28.00
            ' fails.
            Assert.True(dLowest < lst.Min(Function(e) e.YLL) + 0.04, String.Format("{0}: the centre line on layer {1} stops at {2:F2}, the hem at {3:F2}", sDraft, iLayer, dLowest, lst.Min(Function(e) e.YLL)))
        End Sub

        ''' <summary>The arcs of a layer drawn in black, as a draft's lines left out of the piece's colour are.</summary>
        Private Shared Function BlackArcs(iLayer As Integer) As Integer
            Dim iCount As Integer = 0
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                Dim r, g, b As Long
                CAD1.GetColorRGB(lHandle, r, g, b)
                ' An arc counts only when it is on the layer, is an arc, and all three colour
                ' parts are 0.
                If CAD1.GetLayer(lHandle) = iLayer AndAlso CAD1.GetKind(lHandle) = KIND_ARC AndAlso r = 0 AndAlso g = 0 AndAlso b = 0 Then iCount += 1
                bOK = CAD1.NextValid(lHandle)
            End While
            Return iCount
        End Function

        <Fact>
        Public Sub OpeningDrafts_DecoTopsEthnicDecoSkirtsAndSkirtsDraftClosedPieces()
            ' Deco Tops' Classic (No Waistline): front and back run whole to the hem.
            DaywearStart.OpenForm("frmCollections")
            ' The collections screen opens the PMB05 style, whose opening draft is checked as Deco
            ' Tops.
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            AssertClosedPieces(CAD1, "Deco Tops " & udtStyleText.UStyle, LAYER_UFRONT, LAYER_UBACK)
            AssertCentreLineToHem("Deco Tops " & udtStyleText.UStyle, LAYER_UFRONT)
            AssertCentreLineToHem("Deco Tops " & udtStyleText.UStyle, LAYER_UBACK)
            ' Ethnic Styles open on their first style, drafted as the Ethnic garment (20): its necklines in the
            ' pieces' colours, the front's cut line closed round the neck.
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            Assert.Equal("Sari Blouse Classic", udtStyleText.UStyle)
            Assert.Equal(20, giGarmentType)
            ' Zero black arcs on front and back means the necklines are drawn in the pieces'
            ' colours.
            Assert.Equal(0, BlackArcs(LAYER_UFRONT) + BlackArcs(LAYER_UBACK))
            AssertClosedPieces(CAD1, "Ethnic Sari Blouse Classic", LAYER_UFRONT)
            ' The back is checked as one outline in colSeams rather than with AssertClosedPieces.
            AssertClosedOutline(CAD1, "Ethnic Sari Blouse Classic back", LAYER_UBACK, colSeams)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            ' Deco Skirts' Flared Hip Yoke: the back yoke closed at centre back too.
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB06", 18)
            Application.DoEvents()
            ' The Deco Skirts list belongs to frmESkirts, which this pick leaves open.
            Dim lst = My.MyProject.Forms.frmESkirts.lstStyles
            lst.SelectedIndex = lst.FindStringExact("Flared Hip Yoke")
            DispatcherTests.ClickOn(lst)
            Assert.Equal("Flared Hip Yoke", udtStyleText.LStyle)
            ' All six skirt and yoke layers must close, including the back yoke at centre back.
            AssertClosedPieces(CAD1, "Deco Skirts Flared Hip Yoke", SkirtFront, SkirtSideFront, SkirtBack, SkirtSideBack, LAYER_YOKE_FRONT, LAYER_YOKE_BACK)
            ' Skirts' opening straight skirt: the front's fold runs to its cut hem.
            DaywearStart.OpenForm("frmWelcome")
            My.MyProject.Forms.frmWelcome.btnSkirts.PerformClick()
            Application.DoEvents()
            AssertClosedPieces(CAD1, "Skirts " & udtStyleText.LStyle, SkirtFront)
            ' SkirtFront is not the back layer, so its centre line is taken at X = 0, where the
            ' fold must run to the cut hem.
            AssertCentreLineToHem("Skirts " & udtStyleText.LStyle, SkirtFront)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
