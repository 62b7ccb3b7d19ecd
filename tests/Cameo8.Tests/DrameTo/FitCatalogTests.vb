' Runs the Fit Garments style catalog through its own buttons against the real style library
' database. Each test calls OpenCatalog, which goes to the women's home screen, writes the test
' style's StyleOptions and StyleText rows through AddTestStyle and opens the catalog. Dispose
' deletes those rows after every test, and the photo test also removes its files and StylePhotos
' row in a Finally. Most tests pick the style with GetOpenStyleName, press one button, then check
' the messages gathered in FitStart.Boxes, the shared udtStyle and udtStyleText values, and the
' rows left in the database.
Imports Xunit
Imports System.Data.SqlServerCe

Namespace Global.DrameTo.Tests

    ''' <summary>
    ''' The style catalog. Evaluation mode saves no style, so the test puts a women's
    ''' "Knit Skirt" fit garment into the style library as a licensed copy's save leaves it
    ''' (StyleOptions and StyleText rows of ProgramFlag 2, BodyType 0, GarmentType 1).
    ''' </summary>
    <Collection("DrameTo")>
    Public Class FitCatalogTests
        Implements IDisposable

        ''' <summary>
        ''' Rows are matched and deleted by this StyleName, while their UStyle is "Knit Skirt", so
        ''' the style is listed under this name but drafts as the Knit Skirt sloper.
        ''' </summary>
        Private Const StyleName As String = "Test Knit Skirt"

        ''' <summary>The test style leaves the library after each test.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            ' xUnit disposes the instance it made for each test, so this runs after every test,
            ' including one that failed.
            Using cn As New SqlCeConnection(gsLibStylesData)
                cn.Open()
                RemoveTestStyle(cn)
            End Using
        End Sub

        ''' <summary>
        ''' Deleting rows that aren't there affects zero rows and raises nothing, so this serves
        ''' both before inserting and in Dispose. The table names come from the fixed array, and the
        ''' style name goes in as a parameter.
        ''' </summary>
        Private Shared Sub RemoveTestStyle(cn As SqlCeConnection)
            For Each sTable In {"StyleOptions", "StyleText"}
                Using cmd As New SqlCeCommand("DELETE FROM " & sTable & " WHERE StyleName = @StyleName", cn)
                    cmd.Parameters.AddWithValue("@StyleName", StyleName)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Sub

        Private Shared Sub AddTestStyle()
            Using cn As New SqlCeConnection(gsLibStylesData)
                cn.Open()
                ' Clearing first keeps one row per table even if an earlier run stopped before
                ' Dispose. That way the catalog lists the style once and the Update and Delete
                ' checks find a single row.
                RemoveTestStyle(cn)
                ' GarmentType 1, ProgramFlag 2, BodyType 0 and Active 1 are the values the class
                ' summary describes. Body type 0 matches the women's chart that OpenCatalog starts
                ' on.
                Using cmd As New SqlCeCommand("INSERT INTO StyleOptions (StyleName, GarmentType, ProgramFlag, BodyType, Active) VALUES (@StyleName, 1, 2, 0, 1)", cn)
                    cmd.Parameters.AddWithValue("@StyleName", StyleName)
                    cmd.ExecuteNonQuery()
                End Using
                Using cmd As New SqlCeCommand("INSERT INTO StyleText (StyleName, GarmentType, ProgramFlag, BodyType, UStyle) VALUES (@StyleName, 1, 2, 0, @UStyle)", cn)
                    cmd.Parameters.AddWithValue("@StyleName", StyleName)
                    cmd.Parameters.AddWithValue("@UStyle", "Knit Skirt")
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Private Shared Function OpenCatalog() As frmCatalog
            ' Home runs before the rows are added and the catalog opens after, so the catalog
            ' built by the click reads a library that already holds the test style.
            FitStart.Home(eBodyType.Women)
            AddTestStyle()
            My.MyProject.Forms.frmWelcome.btnStyleCatalog.PerformClick()
            FitStart.Pump()
            Return My.MyProject.Forms.frmCatalog
        End Function

        <Fact>
        Public Sub Catalog_ListsTheSavedStylesOfTheBodyType()
            Dim frm = OpenCatalog()
            Assert.True(frm.Visible)
            Assert.Equal("frmCatalog", gsFormFlag)
            Dim names As New List(Of String)
            ' Captions from every nav bar group are pooled, since only the style's presence is
            ' checked, not which group it falls under.
            For Each g As DevExpress.XtraNavBar.NavBarGroup In frm.navbarGarments.Groups
                For Each l As DevExpress.XtraNavBar.NavBarItemLink In g.ItemLinks
                    names.Add(l.Item.Caption)
                Next
            Next
            Assert.Contains(StyleName, names)
            Assert.Empty(FitStart.Boxes)
        End Sub

        <Fact>
        Public Sub Catalog_OpensAStyleOnItsSloperScreen()
            Dim frm = OpenCatalog()
            ' a click on the style in the catalog page
            frm.GetOpenStyleName(StyleName, 1)
            Application.DoEvents()
            ' Loading the style fills the shared udtStyleText from its StyleText row, so UStyle
            ' already reads the sloper name, not the StyleName.
            Assert.Equal("Knit Skirt", udtStyleText.UStyle)
            Assert.True(frm.btnPatterns.Enabled)
            frm.btnPatterns.PerformClick()
            FitStart.Pump()
            Assert.Equal("frmWSlopers", gsFormFlag)
            Assert.Equal("Knit Skirt", udtStyleText.UStyle)
            ' More than 20 entities shows the sloper was drafted into the active CAD, the same bar
            ' the sloper list tests use.
            Assert.True(FitStart.EntityCount(gActiveCAD) > 20)
            ' The status bar names the style by its StyleName, while UStyle above keeps the sloper
            ' name.
            Assert.Equal("Style Name: " & StyleName, My.MyProject.Forms.frmMain.sbStyleName.Caption)
            Assert.Empty(FitStart.Boxes)
        End Sub

        <Fact>
        Public Sub Catalog_DeletesAStyleAfterConfirmation()
            Dim frm = OpenCatalog()
            frm.GetOpenStyleName(StyleName, 1)
            Application.DoEvents()
            ' This is the reply given to the confirmation box; the empty StyleOptions count below
            ' shows that 2 confirms the delete.
            FitStart.Answer = 2
            frm.btnDelete.PerformClick()
            FitStart.Pump()
            ' The message only has to contain the style's delete prompt, so the rest of its
            ' wording is left free.
            Assert.Contains("Delete style: " & StyleName, FitStart.Boxes(0))
            Using cn As New SqlCeConnection(gsLibStylesData)
                cn.Open()
                Using cmd As New SqlCeCommand("SELECT COUNT(*) FROM StyleOptions WHERE StyleName = @StyleName", cn)
                    cmd.Parameters.AddWithValue("@StyleName", StyleName)
                    Assert.Equal(0, CInt(cmd.ExecuteScalar()))
                End Using
            End Using
        End Sub

        <Fact>
        Public Sub Catalog_PrintAndReprintAreRefusedInEvaluationMode()
            Dim frm = OpenCatalog()
            frm.GetOpenStyleName(StyleName, 1)
            Application.DoEvents()
            ' the summary page is shown; its Print stays disabled without a licence
            Assert.Same(frm.tabAll.TabPages(1), frm.tabAll.SelectedTabPage)
            Assert.True(frm.btnReport.Enabled)
            Assert.False(frm.btnPrint.Enabled)
            ' Print is disabled, but Reprint still takes the click and answers with exactly one
            ' message naming evaluation mode.
            frm.btnReprint.PerformClick()
            FitStart.Pump()
            Assert.Single(FitStart.Boxes)
            Assert.Contains("evaluation mode", FitStart.Boxes(0))
        End Sub

        <Fact>
        Public Sub Catalog_ReportEditsTheStyleSummary()
            Dim frm = OpenCatalog()
            frm.GetOpenStyleName(StyleName, 1)
            Application.DoEvents()
            frm.btnReport.PerformClick()
            FitStart.Pump()
            ' gsFormFlag names the form now in front, here the report editor opened by Report.
            Assert.Equal("frmReport", gsFormFlag)
            Assert.True(My.MyProject.Forms.frmReport.Visible)
            ' the editor shows the style's summary
            Assert.Contains("Knit Skirt", My.MyProject.Forms.frmReport.rtfEdit.Text)
            Assert.Empty(FitStart.Boxes)
            ' The editor is closed so the next test in the collection starts without it open.
            My.MyProject.Forms.frmReport.Close()
        End Sub

        <Fact>
        Public Sub Catalog_UpdateKeepsTheNotesAndDescription()
            Dim frm = OpenCatalog()
            frm.GetOpenStyleName(StyleName, 1)
            Application.DoEvents()
            frm.txtNotes.Text = "Fitted with 1/2 in. ease"
            frm.txtStyleDescription.Text = "Knit skirt sloper"
            FitStart.Answer = 2
            frm.btnUpdate.PerformClick()
            FitStart.Pump()
            ' Two boxes in order: the question that Answer 2 confirms, then the notice that the
            ' update was made.
            Assert.Equal({"Update " & StyleName & "?", "This style has been updated."}, FitStart.Boxes.ToArray())
            Using cn As New SqlCeConnection(gsLibStylesData)
                cn.Open()
                Using cmd As New SqlCeCommand("SELECT Notes, Description FROM StyleOptions WHERE StyleName = @StyleName", cn)
                    cmd.Parameters.AddWithValue("@StyleName", StyleName)
                    Using rd = cmd.ExecuteReader()
                        Assert.True(rd.Read())
                        Assert.Equal("Fitted with 1/2 in. ease", CStr(rd("Notes")))
                        Assert.Equal("Knit skirt sloper", CStr(rd("Description")))
                    End Using
                End Using
            End Using
            ' After Update the shared udtStyle still names the test style.
            Assert.Equal(StyleName, udtStyle.StyleName)
        End Sub

        <Fact>
        Public Sub Catalog_PhotoIsOpenedIntoThePhotosFolderAndCleared()
            Dim frm = OpenCatalog()
            frm.GetOpenStyleName(StyleName, 1)
            Application.DoEvents()
            ' the catalog keeps photos in FitGarments\Photos\ of the install folder
            Dim sDir As String = gsSystemPath & "/FitGarments/Photos/"
            IO.Directory.CreateDirectory(sDir)
            ' A new GUID in the temp file name keeps runs from colliding. The blank 480 by 360
            ' picture saved there is the file the dialog returns.
            Dim sSource As String = IO.Path.Combine(IO.Path.GetTempPath(), "fit_front_" & Guid.NewGuid.ToString("N") & ".png")
            Using bm As New Drawing.Bitmap(480, 360)
                bm.Save(sSource, Drawing.Imaging.ImageFormat.Png)
            End Using
            Dim sPhoto As String = StyleName & "_FrontView.png"
            Dim sUpdated As String = ""
            Try
                ' Photos page: Open under the front view, the file dialog picks the picture
                frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(2)
                FitStart.FileDialog = frm.CD1
                FitStart.FileAnswer = sSource
                frm.btnOpen0.PerformClick()
                FitStart.Pump()
                Assert.Equal(sPhoto, udtStyle.FrontView)
                Assert.NotNull(frm.picFront.Image)
                Using bm As New Drawing.Bitmap(sDir & sPhoto)
                    ' The stored copy is 240 pixels wide, half the 480-pixel source, so the
                    ' catalog keeps a resized copy, not the picked file.
                    Assert.Equal(240, bm.Width)
                End Using
                ' Update keeps the photo (file in the summaries' Photos folder and StylePhotos);
                ' the style reopened shows it again
                Dim sReports As String = "", sTemplate As String = ""
                GetReportsFilePath("Summary", sReports, sTemplate)
                ' GetFullPath turns the built path, which mixes separators, into one form for the
                ' file checks and cleanup.
                sUpdated = IO.Path.GetFullPath(sReports & GetGarmentTypeName(giGarmentType) & "\Photos\")
                ' the folder Update writes to (Summary folder, garment type, Photos); the data holds none
                IO.Directory.CreateDirectory(sUpdated)
                FitStart.Answer = 2
                frm.btnUpdate.PerformClick()
                FitStart.Pump()
                Assert.True(IO.File.Exists(sUpdated & sPhoto))
                frm.GetOpenStyleName(StyleName, 1)
                Application.DoEvents()
                Assert.Equal(sPhoto, udtStyle.FrontView)
                Assert.NotNull(frm.picFront.Image)
                Using cn As New SqlCeConnection(gsPhotosData)
                    cn.Open()
                    Using cmd As New SqlCeCommand("SELECT Image1Data FROM StylePhotos WHERE StyleName = @StyleName", cn)
                        cmd.Parameters.AddWithValue("@StyleName", StyleName)
                        Assert.IsType(Of Byte())(cmd.ExecuteScalar())
                    End Using
                End Using
                ' The "file:" entry records the file dialog's answer, ahead of Update's question
                ' and notice.
                Assert.Equal({"file:" & sSource, "Update " & StyleName & "?", "This style has been updated."}, FitStart.Boxes.ToArray())
                ' Emptied so the Clear step's single prompt can be checked alone.
                FitStart.Boxes.Clear()
                ' Clear, confirmed, takes it off the style and deletes the copy
                frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(2)
                FitStart.Answer = 2
                frm.btnClear0.PerformClick()
                FitStart.Pump()
                Assert.Null(frm.picFront.Image)
                Assert.Equal(String.Empty, udtStyle.FrontView)
                Assert.False(IO.File.Exists(sDir & sPhoto))
                Assert.Equal({"This command cannot be undone. Clear photo?"}, FitStart.Boxes.ToArray())
            Finally
                FitStart.FileDialog = Nothing
                ' File.Delete ignores a missing file, so this cleanup holds wherever the test
                ' stopped. sUpdated stays empty if it failed before that path was set.
                IO.File.Delete(sSource)
                IO.File.Delete(sDir & sPhoto)
                If sUpdated <> "" Then IO.File.Delete(sUpdated & sPhoto)
                Using cn As New SqlCeConnection(gsPhotosData)
                    cn.Open()
                    Using cmd As New SqlCeCommand("DELETE FROM StylePhotos WHERE StyleName = @StyleName", cn)
                        cmd.Parameters.AddWithValue("@StyleName", StyleName)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            End Try
        End Sub

        <Fact>
        Public Sub Catalog_PatternDesignStartsWithTheDemoStyleInEvaluationMode()
            Dim frm = OpenCatalog()
            frm.GetOpenStyleName(StyleName, 1)
            Application.DoEvents()
            ' Process ids from before the click, so that only processes started by it are
            ' considered.
            Dim before = Diagnostics.Process.GetProcesses().Select(Function(p) p.Id).ToList()
            frm.btnPE.PerformClick()
            ' the Pattern Design program was started (under Mono: mono ... CameoPDS8.exe); it is ended here
            Dim started As New List(Of Integer)
            Dim t = Environment.TickCount
            ' Polls for up to 10000 ms, pumping messages between scans, and stops at the first
            ' match.
            While started.Count = 0 AndAlso Environment.TickCount - t < 10000
                FitStart.Pump(250)
                For Each p In Diagnostics.Process.GetProcesses()
                    If before.Contains(p.Id) Then Continue For
                    Dim sCmd As String = ""
                    Try
                        ' The command line is read from /proc. A process that exits or can't be
                        ' read throws, and the empty Catch leaves sCmd empty so it is skipped.
                        sCmd = IO.File.ReadAllText("/proc/" & p.Id & "/cmdline")
                    Catch ex As Exception
                    End Try
                    ' Both the install path and the exe name must appear, so a copy of the program
                    ' run from elsewhere isn't taken.
                    If sCmd.Contains(gsSystemPath) AndAlso sCmd.Contains("CameoPDS8.exe") Then started.Add(p.Id)
                Next
            End While
            ' Killed before asserting, so a failed assertion below still leaves no program
            ' running.
            For Each iId In started
                Diagnostics.Process.GetProcessById(iId).Kill()
            Next
            Assert.Single(started)
            Assert.True(udtGlobal.OpenPDS)
            ' In evaluation mode the demo style is opened in place of the selected test style.
            Assert.Equal("PEDemo_Blouse", udtGlobal.OpenStyleName)
            Assert.Empty(FitStart.Boxes)
            ' The shared flag is reset so later tests don't see Pattern Design as open.
            udtGlobal.OpenPDS = False
        End Sub

    End Class

End Namespace
