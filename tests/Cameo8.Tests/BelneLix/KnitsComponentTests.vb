Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>The Tops screen's component tabs: sleeve, cuff, collar and pocket, picked as the user picks them.</summary>
    <Collection("KnitsLibrary")>
    Public Class KnitsComponentTests

        ''' <summary>Picks an entry of one of the screen's lists as the user does: selects it and clicks.</summary>
        Private Shared Sub PickFromList(lst As DevExpress.XtraEditors.BaseListBoxControl, sItem As String)
            lst.SelectedIndex = lst.FindStringExact(sItem)
            KnitsStart.ClickOn(lst)
        End Sub

        ' A sleeve with a cuff, a collar and a pocket picked on the Tops screen's tabs draft their closed pieces
        ' (007's DrawSleeve, DrawSleeveCuff, DrawCollar and DrawPocket drew nothing), a sleeve that takes no cuff none
        <Fact>
        Public Sub Tops_SleeveWithCuffCollarAndPocketDraftClosedPieces()
            KnitsStart.OpenGarment(2)
            KnitsStart.Boxes.Clear()
            Dim frm = My.MyProject.Forms.frmBlouses
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            PickFromList(frm.lstSleeveStyles, "Set In")
            PickFromList(frm.lstSleeveCuffs, "Barrel")
            Assert.Equal({2, 1}, {udtStyle.SleeveStyle, udtStyle.SleeveCuff})
            AssertClosedPieces(gActiveCAD, "Set In sleeve, Barrel cuff", 119, 124)
            ' the Bell turns the cuff list off, to No Cuff (0; enmNaturals.SleeveCuff_No_Cuff was 4, Western)
            PickFromList(frm.lstSleeveStyles, "Bell")
            Assert.False(frm.lstSleeveCuffs.Enabled)
            Assert.Equal(0, udtStyle.SleeveCuff)
            AssertClosedPieces(gActiveCAD, "Bell sleeve", 119)
            Assert.False(gActiveCAD.GetLayerHasData(124), "Bell sleeve: a cuff")
            frm.tabAll.SelectedTabPage = frm.tabCollar
            Application.DoEvents()
            PickFromList(frm.lstCollarStyles, "Peter Pan")
            Assert.Equal(14, udtStyle.CollarStyle)
            AssertClosedPieces(gActiveCAD, "Peter Pan collar", 116)
            frm.tabAll.SelectedTabPage = frm.tabPocket
            Application.DoEvents()
            frm.cmbPocket1.SelectedItem = "Patch"
            Application.DoEvents()
            ' the pocket dispatcher makes each piece a symbol (CreateBlocks): broken up again as the Ungroup tool does
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.SelectAll()
            UngroupPatterns(gActiveCAD)
            AssertClosedPieces(gActiveCAD, "Patch pocket", 150)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ' The Tops screen's cuff list offers the cuffs the sleeve's seam and straight hem take (enmNaturals, written for
        ' the build: StraightHem was 26, a hem no button gives, and the seams Tapered 1 and Straight 2 took the Paneled and
        ' Shoulder Seam rules): Facing and Roll Up on the Tapered seam, Casing too on the Straight one, which a Puff keeps
        <Fact>
        Public Sub Tops_CuffListOffersTheStraightHemCuffsOfTheSeam()
            KnitsStart.OpenGarment(2)
            Dim frm = My.MyProject.Forms.frmBlouses
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            PickFromList(frm.lstSleeveStyles, "Set In")
            Dim Cuffs = Function() frm.lstSleeveCuffs.Items.Cast(Of String).Where(Function(c) c = "Facing" Or c = "Casing" Or c = "Roll Up")
            Assert.Equal({1, 1}, {udtStyle.SleeveSeam, udtStyle.SleeveHemShape})
            Assert.Equal({"Facing", "Roll Up"}, Cuffs())
            KnitsStart.ClickOn(frm.optUnderarmSeam2)
            Assert.Equal(2, udtStyle.SleeveSeam)
            Assert.Equal({"Facing", "Casing", "Roll Up"}, Cuffs())
            ' the Puff (8) takes Casing, never Roll Up (enmNaturals' sleeves numbered alphabetically made 8 the Dolman: neither)
            PickFromList(frm.lstSleeveStyles, "Puff")
            Assert.Equal({8, 2}, {udtStyle.SleeveStyle, udtStyle.SleeveSeam})
            Assert.Equal({"Facing", "Casing"}, Cuffs())
        End Sub

        ' The Sport Hood drafts its three closed pieces; it drafted a curled side and an hourglass center with a collar band's
        ' sizes: 007's ChangeCollarBand gave the hood sizes to its own number (10), not to the list's (39)
        <Fact>
        Public Sub Tops_SportHoodDraftsClosedPieces()
            KnitsStart.OpenGarment(2)
            Dim frm = My.MyProject.Forms.frmBlouses
            frm.tabAll.SelectedTabPage = frm.tabCollar
            Application.DoEvents()
            PickFromList(frm.lstCollarStyles, "Sport Hood")
            AssertSimplePieces(gActiveCAD, "Sport Hood", 116, 117, 177)
        End Sub

        ' The Raglan dress's Sleeve tab drafts its raglan sleeve, closed, as long as the sleeve below its cap and narrow at
        ' its neck edge (007's raglan sleeve, 21, drafted 005's Short Cap crescent; 005's raglan sleeves aimed the neck
        ' edge at neck points 007 never sets; 005's armhole check took 21 for its Short Cap and dropped the armhole 4 in, a sleeve
        ' twice the bicep round); the Dolman's (22), cut on with the bodice, no Slit sleeve
        <Fact>
        Public Sub Dresses_RaglanSleeveTabDraftsTheRaglanSleeve()
            KnitsStart.OpenGarment(3)
            Dim frm = My.MyProject.Forms.frmDresses
            PickFromList(frm.lstMainStyles, "Raglan")
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            Assert.Equal(21, udtStyle.SleeveStyle)
            AssertClosedPieces(gActiveCAD, "Raglan sleeve", 119)
            Dim pts As New List(Of PointF)
            Dim lHandle As Long, x0, y0, x1, y1 As Double
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = 119 AndAlso gActiveCAD.GetKind(lHandle) = 1 Then
                    gActiveCAD.GetPoint(lHandle, 0, x0, y0) : gActiveCAD.GetPoint(lHandle, 1, x1, y1)
                    pts.AddRange({New PointF(CSng(x0), CSng(y0)), New PointF(CSng(x1), CSng(y1))})
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Dim dHigh = pts.Max(Function(p) p.Y), dHeight = dHigh - pts.Min(Function(p) p.Y)
            Dim Span = Function(q As IEnumerable(Of PointF)) q.Max(Function(p) p.X) - q.Min(Function(p) p.X)
            Assert.True(dHeight > udtSetting.SleeveLength, "Raglan sleeve " & dHeight & " high, sleeve length " & udtSetting.SleeveLength)
            Assert.True(Span(pts.Where(Function(p) p.Y > dHigh - dHeight / 10)) < Span(pts) / 3, "Raglan sleeve: wide at its top")
            Assert.True(Span(pts) < udtMeas.Bicep * 1.5, "Raglan sleeve " & Span(pts) & " round, bicep " & udtMeas.Bicep)
            frm.tabAll.SelectedTabPage = frm.tabStyle
            Application.DoEvents()
            udtStyleText.UStyle = "Dolman"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            SetStyleOptions("Style")
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            Assert.Equal(22, udtStyle.SleeveStyle)
            Assert.False(gActiveCAD.GetLayerHasData(119), "Dolman: a Slit sleeve")
        End Sub

    End Class

End Namespace
