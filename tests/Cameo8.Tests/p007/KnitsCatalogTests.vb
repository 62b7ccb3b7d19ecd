Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>
    ''' The style catalogue's buttons on a style saved on a garment screen (Save lies behind the licence check:
    ''' the test begins behind it as the existing tests do, then goes on in evaluation mode).
    ''' </summary>
    <Collection("p007")>
    Public Class KnitsCatalogTests

        ''' <summary>A click on a control, as Windows Forms raises it (OnClick).</summary>
        Private Shared Sub ClickOn(c As Control)
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(c, New Object() {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>The catalogue as the welcome screen's Style catalog button opens it, on a style picked.</summary>
        Private Shared Function OpenInCatalogue(sStyle As String) As frmCatalog
            KnitsStart.OpenCatalogue()
            Dim frm = My.MyProject.Forms.frmCatalog
            frm.GetOpenStyleName(sStyle, 3)
            Application.DoEvents()
            Return frm
        End Function

        ' Job: a dress saved on the Dresses screen opens from the catalogue: Report shows its summary in the
        ' editor (issue 47: Save writes <name>.docx, Report looked for <name>.DOCX), Patterns drafts it
        <Fact>
        Public Sub Catalogue_ReportShowsTheSavedStylesSummaryAndPatternsOpensItDrafted()
            KnitsStart.LoadWomensChart()
            GarmentToolbars("tbHome")
            Application.DoEvents()
            ClickOn(My.MyProject.Forms.frmWelcome.btnDresses)
            Dim lst = My.MyProject.Forms.frmDresses.lstMainStyles
            lst.SelectedIndex = lst.FindStringExact("One Shoulder")
            ClickOn(lst)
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
                    frmSave.txtStyleName.Text = "p007 Catalogue Dress"
                    frmSave.btnSave.PerformClick()
                    Application.DoEvents()
                Finally
                    gbRetailMode = False
                End Try
                Assert.True(KnitsStart.Boxes.Count = 0, String.Join(" | ", KnitsStart.Boxes))
                OpenInCatalogue("p007_Catalogue_Dress")
                CatalogReportBtn()
                Application.DoEvents()
                Assert.Equal("frmReport", gsFormFlag)
                Dim sReport As String = My.MyProject.Forms.frmReport.rtfEdit.Text
                Assert.Contains("Style Summary", sReport)
                Assert.Contains("One Shoulder", sReport)

                OpenInCatalogue("p007_Catalogue_Dress")
                CatalogOpenBtn()
                Application.DoEvents()
                Dim frmDresses = My.MyProject.Forms.frmDresses
                Assert.Equal("One Shoulder", udtStyleText.UStyle)
                Assert.True(frmDresses.CAD1.Visible)
                AssertClosedOutline(frmDresses.CAD1, "One Shoulder dress from the catalogue, front", 100, colSeams)
                AssertClosedOutline(frmDresses.CAD1, "One Shoulder dress from the catalogue, back", 104, colSeams)
            Finally
                giGarmentType = 3
                udtStyle.StyleName = "p007_Catalogue_Dress"
                DeleteStyleRecord()
            End Try
        End Sub

    End Class

End Namespace
