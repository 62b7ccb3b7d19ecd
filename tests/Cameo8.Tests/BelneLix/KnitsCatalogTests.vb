Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>
    ''' The style catalogue's buttons on a style saved on a garment screen (Save lies behind the licence check:
    ''' the test begins behind it as the existing tests do, then goes on in evaluation mode).
    ''' </summary>
    <Collection("KnitsLibrary")>
    Public Class KnitsCatalogTests

        ''' <summary>The catalogue as the welcome screen's Style catalog button opens it, on a style picked.</summary>
        Private Shared Function OpenInCatalogue(sStyle As String) As frmCatalog
            KnitsStart.OpenCatalogue()
            Dim frm = My.MyProject.Forms.frmCatalog
            frm.GetOpenStyleName(sStyle, 3)
            Application.DoEvents()
            Return frm
        End Function

        ' A dress saved on the Dresses screen opens from the catalogue: the catalogue lists it, Report shows its
        ' summary in the editor (Save writes <name>.docx, Report looked for <name>.DOCX), Patterns drafts it
        <Fact>
        Public Sub Catalogue_ReportShowsTheSavedStylesSummaryAndPatternsOpensItDrafted()
            KnitsStart.LoadWomensChart()
            GarmentToolbars("tbHome")
            Application.DoEvents()
            KnitsStart.ClickOn(My.MyProject.Forms.frmWelcome.btnDresses)
            Dim lst = My.MyProject.Forms.frmDresses.lstMainStyles
            lst.SelectedIndex = lst.FindStringExact("One Shoulder")
            KnitsStart.ClickOn(lst)
            ' The install folders Save (SavePatterns, frmSave) writes the pattern and the summary's drawings to
            ' (the data holds none for the women's dresses)
            Dim sReports As String = "", sImages As String = ""
            GetReportsFilePath("Summary", sReports, sImages)
            IO.Directory.CreateDirectory(sImages)
            IO.Directory.CreateDirectory(gsSystemPath & "\Patterns\Women\Dresses")
            KnitsStart.Boxes.Clear()
            Try
                gbRetailMode = True
                Try
                    GarmentToolbars("tbSave")
                    Application.DoEvents()
                    Dim frmSave = My.MyProject.Forms.frmSave
                    frmSave.txtStyleName.Text = "Knits Catalogue Dress"
                    frmSave.btnSave.PerformClick()
                    Application.DoEvents()
                Finally
                    gbRetailMode = False
                End Try
                Assert.True(KnitsStart.Boxes.Count = 0, String.Join(" | ", KnitsStart.Boxes))
                OpenInCatalogue("Knits_Catalogue_Dress")
                ' the catalogue lists the style with the drawing Save made of it (loading it raised a GDI+ error box)
                Assert.True(KnitsStart.Boxes.Count = 0, String.Join(" | ", KnitsStart.Boxes))
                CatalogReportBtn()
                Application.DoEvents()
                Assert.Equal("frmReport", gsFormFlag)
                Dim sReport As String = My.MyProject.Forms.frmReport.rtfEdit.Text
                Assert.Contains("Style Summary", sReport)
                Assert.Contains("One Shoulder", sReport)

                OpenInCatalogue("Knits_Catalogue_Dress")
                CatalogOpenBtn()
                Application.DoEvents()
                Dim frmDresses = My.MyProject.Forms.frmDresses
                Assert.Equal("One Shoulder", udtStyleText.UStyle)
                Assert.True(frmDresses.CAD1.Visible)
                AssertClosedOutline(frmDresses.CAD1, "One Shoulder dress from the catalogue, front", 100, colSeams)
                AssertClosedOutline(frmDresses.CAD1, "One Shoulder dress from the catalogue, back", 104, colSeams)
            Finally
                giGarmentType = 3
                udtStyle.StyleName = "Knits_Catalogue_Dress"
                DeleteStyleRecord()
            End Try
        End Sub

        ' Rule: the pocket lists filled while a style loads (the catalogue's Patterns) are not the user's pick of a
        ' pocket (the pick drew the pocket component, which the knits do not draft, in place of the style);
        ' a pick on the screen is
        <Fact>
        Public Sub PocketLists_FilledWhileAStyleLoadsAreNotAPocketPick()
            KnitsStart.OpenGarment(3)
            Assert.Equal(1, giComponentFlag)
            Try
                gbLoadStyle = True
                cmbPocket(1).SelectedIndex = 1
                Application.DoEvents()
                Assert.Equal(1, giComponentFlag)
            Finally
                gbLoadStyle = False
            End Try
            cmbPocket(1).SelectedIndex = 2
            Application.DoEvents()
            Assert.Equal(4, giComponentFlag)
            cmbPocket(1).SelectedIndex = 0
            Application.DoEvents()
        End Sub

        ' The Knit Puzzle Skirt names each of its six sections once (the two back sections were both Section 6 and none Section 5)
        <Fact>
        Public Sub Catalogue_ThePuzzleSkirtNamesEachSectionOnce()
            KnitsStart.OpenCatalogue()
            My.MyProject.Forms.frmCatalog.GetOpenStyleName("Knit Puzzle Skirt", 8)
            Application.DoEvents()
            CatalogOpenBtn()
            Application.DoEvents()
            Assert.Equal("Puzzle", udtStyleText.LStyle)
            Dim sTexts As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetKind(lHandle) = 7 Then sTexts.Add(gActiveCAD.GetTextString(lHandle))
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            For i As Integer = 1 To 6
                Dim sSection As String = "Pattern: Section " & i
                Assert.True(sTexts.Where(Function(t) t = sSection).Count() = 1, sSection & " in " & String.Join(" | ", sTexts))
            Next
        End Sub

        ' The shipped knit samples open from the catalogue drafted as their names say (the pocket lists'
        ' fill during the load was taken for a pocket pick and the Cowl, with no text row, opened as the Classic)
        <Fact>
        Public Sub Catalogue_TheKnitSamplesOpenDraftedAsTheirNames()
            For Each sample In {("Knit Cowl Dress", 3, "Cowl"), ("Knit Classic Top", 2, "Classic"), ("Knit Fitting Top", 1, "Fitting Top"),
                                ("Knit Puzzle Skirt", 8, "Puzzle"), ("Knit Scalloped Clutch", 9, "Scalloped Clutch")}
                KnitsStart.Boxes.Clear()
                KnitsStart.OpenCatalogue()
                My.MyProject.Forms.frmCatalog.GetOpenStyleName(sample.Item1, sample.Item2)
                Application.DoEvents()
                CatalogOpenBtn()
                Application.DoEvents()
                Assert.Equal(sample.Item3, If(sample.Item2 = 8, udtStyleText.LStyle, udtStyleText.UStyle))
                Assert.True(gActiveCAD.Visible, sample.Item1 & ": the pattern pane is blank")
                Select Case sample.Item2
                    Case 8 : AssertClosedPieces(gActiveCAD, sample.Item1, 108, 112)
                    Case 9 : AssertClosedPieces(gActiveCAD, sample.Item1, 100, 102, 104, 105, 107)
                    Case Else
                        AssertClosedOutline(gActiveCAD, sample.Item1 & " front", 100, colSeams)
                        AssertClosedOutline(gActiveCAD, sample.Item1 & " back", 104, colSeams)
                End Select
                Assert.True(KnitsStart.Boxes.Count = 0, sample.Item1 & ": " & String.Join(" | ", KnitsStart.Boxes))
            Next
            ' the Cowl opens on its Cowl neckline, whose front the cowl draft mirrors
            KnitsStart.OpenCatalogue()
            My.MyProject.Forms.frmCatalog.GetOpenStyleName("Knit Cowl Dress", 3)
            Application.DoEvents()
            CatalogOpenBtn()
            Application.DoEvents()
            Assert.Equal("Cowl", My.MyProject.Forms.frmDresses.lstFNeckStyles.Text)
            Assert.True(UClosureBtns(0).Checked)
        End Sub

    End Class

End Namespace
