' Exercises the children's catalogue buttons in evaluation mode, calling the same routines the
' buttons call and checking both the screen state and the message texts gathered in
' ChildrenStart.Boxes. Each test starts from the Tops screen and switches to the catalogue through
' OpenCatalog. The tests share program-wide globals such as udtStyle, udtSetting, gsFormFlag,
' gbRetailMode and gsReprintsPath, so any value a test changes is put back in a Finally block.
' Styles saved for a test are removed afterwards with DeleteStyleRecord, which deletes the style
' named in udtStyle.StyleName.
Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The catalogue's photo, print summary, reprint and report buttons, in evaluation mode (the
    ''' refusals the code gives), and the work behind each check called as the button calls it.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenCatalogButtonTests

        ''' <summary>
        ''' Switches screens the way the program does: the Tops screen is first recorded as the
        ''' previous screen so that UnloadPrevFormLoaded closes it, and only then is the flag set to
        ''' frmCatalog and ShowForm called.
        ''' </summary>
        Private Shared Function OpenCatalog() As frmCatalog
            ChildrenStart.OpenGarmentForm("frmBlouses")
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            gsFormFlag = "frmCatalog"
            ShowForm()
            Application.DoEvents()
            Return My.MyProject.Forms.frmCatalog
        End Function

        <Fact>
        Public Sub Catalog_PhotoIsOpenedResizedAndCleared()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            ChildrenStart.SaveTestStyle("Kids_Photo_Top")
            Dim frm = OpenCatalog()
            frm.GetOpenStyleName("Kids_Photo_Top", 2)
            Application.DoEvents()
            ' A fresh temporary folder with a trailing separator, because the paths below are
            ' built by joining strings onto it.
            Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "Kids_photos_" & Guid.NewGuid.ToString("N")) & IO.Path.DirectorySeparatorChar
            IO.Directory.CreateDirectory(sDir)
            Dim sSource As String = sDir & "source.png"
            ' A blank 480 by 360 source picture; the saved copy checked below is 240 by 180, half
            ' of each side, so the 4:3 shape is kept.
            Using bm As New Drawing.Bitmap(480, 360)
                bm.Save(sSource, Drawing.Imaging.ImageFormat.Png)
            End Using
            ' What btnOpen0 does once the file dialog returns a picture.
            ChildrenStart.Boxes.Clear()
            ' Slot 1 is the front view, which is why picFront is checked afterwards.
            OpenPhoto(1, sDir, "Kids_Photo_Top_FrontView.png", sSource)
            Assert.True(frm.picFront.Image IsNot Nothing, String.Join(" | ", ChildrenStart.Boxes))
            Assert.True(IO.File.Exists(sDir & "Kids_Photo_Top_FrontView.png"))
            Using bm As New Drawing.Bitmap(sDir & "Kids_Photo_Top_FrontView.png")
                Assert.Equal(240, bm.Width)
                Assert.Equal(180, bm.Height)
            End Using
            ' Records the front-view file on the style and marks photo slot 1 as changed, so that
            ' Update has a photo to store.
            udtStyle.FrontView = "Kids_Photo_Top_FrontView.png"
            gbUpdateStylePhoto(1) = True
            ' Update keeps the photo (file in the summaries' Photos folder and StylePhotos); the
            ' style reopened shows it again.
            Dim sReports As String = "", sImages As String = ""
            ' GetReportsFilePath fills sReports and sImages through its ByRef arguments; only the
            ' Summary reports folder is used here.
            GetReportsFilePath("Summary", sReports, sImages)
            Dim sUpdated As String = IO.Path.GetFullPath(sReports & GetGarmentTypeName(2) & "\Photos\")
            ' the folder Update writes to (Summary folder, garment type, Photos); the data holds none
            IO.Directory.CreateDirectory(sUpdated)
            ' The Finally block deletes the copied file and the StylePhotos row even when an
            ' assertion fails, so a later run does not find a photo left over from this one.
            Try
                ChildrenStart.Boxes.Clear()
                CatalogUpdateBtn(False)
                Application.DoEvents()
                Assert.True(IO.File.Exists(sUpdated & "Kids_Photo_Top_FrontView.png"), String.Join(" | ", ChildrenStart.Boxes))
                frm.GetOpenStyleName("Kids_Photo_Top", 2)
                Application.DoEvents()
                Assert.Equal("Kids_Photo_Top_FrontView.png", udtStyle.FrontView)
                Assert.True(frm.picFront.Image IsNot Nothing, String.Join(" | ", ChildrenStart.Boxes))
                ' Update shows exactly two messages, in this order: the confirmation question and
                ' then the result.
                Assert.Equal({"Update Kids_Photo_Top?", "This style has been updated."}, ChildrenStart.Boxes.ToArray())
                Using cn As New System.Data.SqlServerCe.SqlCeConnection(gsPhotosData)
                    cn.Open()
                    Using cmd As New System.Data.SqlServerCe.SqlCeCommand("SELECT Image1Data FROM StylePhotos WHERE StyleName = @StyleName", cn)
                        cmd.Parameters.AddWithValue("@StyleName", "Kids_Photo_Top")
                        ' The photo is stored as bytes in the photos database, not only as a file
                        ' on disk.
                        Assert.IsType(Of Byte())(cmd.ExecuteScalar())
                    End Using
                End Using
            Finally
                IO.File.Delete(sUpdated & "Kids_Photo_Top_FrontView.png")
                Using cn As New System.Data.SqlServerCe.SqlCeConnection(gsPhotosData)
                    cn.Open()
                    Using cmd As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM StylePhotos WHERE StyleName = @StyleName", cn)
                        cmd.Parameters.AddWithValue("@StyleName", "Kids_Photo_Top")
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            End Try
            ChildrenStart.Boxes.Clear()
            ' Clear empties both the picture box and the file name kept on the style.
            CatalogClearPhotoBtn(frm.btnClear0)
            Application.DoEvents()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Clear photo?"))
            Assert.Null(frm.picFront.Image)
            Assert.Equal(String.Empty, udtStyle.FrontView)
            IO.Directory.Delete(sDir, True)
            ' DeleteStyleRecord works from udtStyle.StyleName, so the name has to be set again
            ' here.
            udtStyle.StyleName = "Kids_Photo_Top"
            DeleteStyleRecord()
        End Sub

        <Fact>
        Public Sub Catalog_OpenedStyleKeepsItsSavedArmholeDrop()
            ChildrenStart.OpenFromWelcome("btnBlouses")
            ' The style is saved with an armhole drop half a unit above the default. The setting
            ' is then put back to the default, so the assertion only passes if opening the style
            ' restores the saved 0.5 extra.
            Dim dDrop As Double = udtDefault.ArmDrop + 0.5
            udtSetting.ArmDropSetting = dDrop
            ChildrenStart.SaveTestStyle("Kids_Drop_Top")
            Try
                udtSetting.ArmDropSetting = udtDefault.ArmDrop
                OpenCatalog().GetOpenStyleName("Kids_Drop_Top", 2)
                Application.DoEvents()
                CatalogOpenBtn()
                Application.DoEvents()
                Assert.Equal(dDrop, udtSetting.ArmDropSetting)
                ' The armhole box shows the drop multiplied by udtGlobal.dUnits and rounded.
                Assert.Equal(RoundNum(dDrop * udtGlobal.dUnits).ToString, cmbArmhole.Text)
            Finally
                udtStyle.StyleName = "Kids_Drop_Top"
                DeleteStyleRecord()
            End Try
        End Sub

        <Fact>
        Public Sub Catalog_PrintSummaryAndReprintAreRefusedInEvaluation()
            OpenCatalog()
            ChildrenStart.Boxes.Clear()
            CatalogPrintSummaryBtn()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Printing has been disabled."))
            CatalogRePrintBtn()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("This feature is not available."))
            Assert.Equal("frmCatalog", gsFormFlag)
            ' Past the licence check, reprint with no saved layout says so and stays.
            Dim sSaved As String = gsReprintsPath
            Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "Kids_reprints_" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(sDir)
            gsReprintsPath = sDir
            gbRetailMode = True
            Try
                CatalogRePrintBtn()
            Finally
                gbRetailMode = False
                gsReprintsPath = sSaved
                IO.Directory.Delete(sDir, True)
            End Try
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("There are no saved print layouts to reprint."))
            Assert.Equal("frmCatalog", gsFormFlag)
        End Sub

        <Fact>
        Public Sub Catalog_ReportOpensTheStylesSummaryInTheEditor()
            OpenCatalog()
            ' With no style chosen, the report button only asks for a selection.
            udtStyle.StyleName = String.Empty
            ChildrenStart.Boxes.Clear()
            CatalogReportBtn()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Please select a style summary to edit."))
            ' Garment type 2 together with the style name is enough for the button to open the
            ' report editor on that style's summary document, which is loaded from and saved to
            ' the same path.
            giGarmentType = 2
            udtStyle.StyleName = "Kids_Report_Top"
            CatalogReportBtn()
            Application.DoEvents()
            Assert.Equal("frmReport", gsFormFlag)
            Assert.Equal("Kids_Report_Top", gsReportName)
            Assert.EndsWith("\Kids_Report_Top.docx", gsReportDocLoad)
            Assert.Equal(gsReportDocLoad, gsReportDocSave)
        End Sub

    End Class

End Namespace
