Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>The measurement chart screen's New, Open, Delete and photo buttons.</summary>
    <Collection("BriroRia")>
    Public Class ChildrenChartButtonTests

        ''' <summary>
        ''' Opens the chart screen from the garment screen's toolbar, on a fresh frmMeasure: an earlier
        ''' test may have made the form's default instance without showing it.
        ''' </summary>
        Private Shared Sub OpenCharts()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            If Not My.MyProject.Forms.frmMeasure.Visible Then My.MyProject.Forms.frmMeasure.Dispose()
            GarmentToolbars("tbCharts")
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Measurements_NewClearsOpenReloadsAndDeleteIsRefused()
            OpenCharts()
            Dim frm = My.MyProject.Forms.frmMeasure
            Assert.Equal("Cameo_Sample_Client_Child", frm.txtChartName.Text)
            ' New with the chart saved clears the form.
            MeasureNewBtn(True)
            Assert.Equal("", frm.txtChartName.Text)
            ' Open with nothing picked asks for a chart; with the sample picked it loads it.
            frm.lstCharts.ClearSelected()
            ChildrenStart.Boxes.Clear()
            Dim bSaved As Boolean = False
            MeasureOpenBtn(bSaved)
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Please select a measurement chart from the list box."))
            frm.lstCharts.SelectedItem = "Cameo_Sample_Client_Child"
            MeasureOpenBtn(bSaved)
            Assert.True(bSaved)
            Assert.Equal("Cameo_Sample_Client_Child", frm.txtChartName.Text)
            ' Delete is refused in evaluation mode; past that check the sample chart is kept.
            frm.btnDelete.PerformClick()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Deleting measurement charts has been disabled."))
            gbRetailMode = True
            Try
                MeasureDeleteBtn()
            Finally
                gbRetailMode = False
            End Try
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("The sample measurement chart cannot be deleted."))
            udtMeas.ChartName = "Cameo_Sample_Client_Child"
            Assert.True(CheckforMeasurementRecord())
        End Sub

        <Fact>
        Public Sub Measurements_PhotoIsOpenedAndCleared()
            OpenCharts()
            Dim frm = My.MyProject.Forms.frmMeasure
            Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "Kids_measphotos_" & Guid.NewGuid.ToString("N")) & IO.Path.DirectorySeparatorChar
            IO.Directory.CreateDirectory(sDir)
            Dim sSource As String = sDir & "source.png"
            Using bm As New Drawing.Bitmap(120, 90)
                bm.Save(sSource, Drawing.Imaging.ImageFormat.Png)
            End Using
            ' What btnOpen0 does once the file dialog returns a picture.
            ChildrenStart.Boxes.Clear()
            OpenMeasPhoto(1, sDir, "Kids_Chart_Photo1.png", sSource)
            Assert.True(frm.picPhoto1.Image IsNot Nothing, String.Join(" | ", ChildrenStart.Boxes))
            Assert.True(IO.File.Exists(sDir & "Kids_Chart_Photo1.png"))
            ' The first photo button (Tag 1) clears the first photo's name and no other.
            Dim sPhoto2 As String = udtMeas.Photo2
            udtMeas.Photo1 = "Kids_Chart_Photo1.png"
            udtMeas.Photo2 = "Kids_Chart_Photo2.png"
            ChildrenStart.Boxes.Clear()
            MeasureClearPhotoBtns(frm.btnClear0)
            Assert.Equal(String.Empty, udtMeas.Photo1)
            Assert.Equal("Kids_Chart_Photo2.png", udtMeas.Photo2)
            udtMeas.Photo2 = sPhoto2
            Application.DoEvents()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Clear photo?"))
            Assert.Null(frm.picPhoto1.Image)
            Assert.True(gbUpdateMeasPhoto(1))
            IO.Directory.Delete(sDir, True)
        End Sub

    End Class

End Namespace
