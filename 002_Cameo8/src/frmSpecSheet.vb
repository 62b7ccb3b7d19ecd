' Edits one garment specification sheet: a grid of measurement rows read from a per-sheet SQL
' Server CE table, up to three photos, notes, a creation date and a merged Word preview. Load
' either prepares a new sheet (sizes the Sizes array, registers the sheet in the master table,
' flags the style) or loads an existing record and its photos, and then binds the grid and lays
' out its columns. SaveGrid writes notes and date through the master table and pushes grid edits
' back with an adapter rebuilt from the same strSQL. CreateGarmentSpecsSummary merges three
' freshly generated DOCX files into rtfEdit; save, print and report call it after SaveGrid, while
' the preview tab and the landscape box call it without saving. The shared state is the global
' udtSpecSheet and udtStyle records plus bSaveGrid, which Done checks before closing.
Imports System.Data.SqlServerCe
Imports DevExpress.XtraRichEdit

Public Class frmSpecSheet
    ''' <summary>
    ''' Tag of the text box that last received focus, used by the context menu handler to index
    ''' ClickedTextBox; it stays -1 until a box is entered, and only txtNotes is wired to set it.
    ''' </summary>
    Dim senderTag As Integer = -1
    ''' <summary>
    ''' Tag of the last context menu item clicked: 0 cut, 1 copy, 2 paste, 3 select all.
    ''' </summary>
    Dim menuTag As Integer = -1
    
    ''' <summary>
    ''' While True, RowCellStyle and the two check box handlers do nothing, so events raised during
    ''' Load neither colour cells nor change globals; Load clears it as its last step.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    
    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' Done prompts to save whenever this is False; only a completed btnSave sets it True, and
    ''' adding, deleting or any photo action resets it to False.
    ''' </summary>
    Dim bSaveGrid As Boolean
    ''' <summary>
    ''' Refreshed by GetReportsFilePath before each use; stored image names are joined to it by
    ''' plain concatenation.
    ''' </summary>
    Dim sImagePath As String
    Dim sFileName As String
    
    ''' <summary>
    ''' Fixed working files built from gsSystemPath when the form is created;
    ''' CreateGarmentSpecsSummary deletes and regenerates the first three and writes the merged
    ''' result to sMergeFileName on every call.
    ''' </summary>
    Dim sSpecSummaryName As String = gsSystemPath & "\Contents\Summary\sSpecSummary.docx"
    Dim sTableName As String = gsSystemPath & "\Contents\Summary\sSpecTable.docx"
    Dim sMergeFileName As String = gsSystemPath & "\Contents\Summary\sGarmentSpec.docx"
    Dim sCompanyFile As String = gsSystemPath & "\Contents\Summary\sCompany.docx"
    
    ''' <summary>
    ''' Set by BindDataSQL and reused by Delete and SaveGrid, so each command builder derives its
    ''' insert, update and delete commands from the same table.
    ''' </summary>
    Dim strSQL As String
    ''' <summary>
    ''' The data adapters open and close this connection themselves during Fill and Update.
    ''' </summary>
    Dim Connection As New SqlCeConnection(gsSpecsData)
    ''' <summary>
    ''' Table 0 is the grid's data source; grid edits stay in it until an adapter Update writes them
    ''' to the database.
    ''' </summary>
    Dim SourceDataSet As New DataSet()
    
    Private Sub frmSpecSheet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Records this form as the current one; Done and Report replace it before calling
            ' ShowForm.
            gsFormFlag = Me.Name
            
            LoadSpecSheetArrays()
            GetReportsFilePath("Spec", udtFilePaths.ReportCurrPath, sImagePath)
            
            ' EditFlag False means a new sheet, and this branch fixes the number of sizes.
            ' Example: a size range and a sheet name are set but GetSizeCount leaves SizeCount at
            ' 0, so the warning shows, SizeCount becomes 1 and Sizes(0) = "1", giving a single
            ' column captioned "Size 1".
            If udtSpecSheet.EditFlag = False Then
                If udtStyle.SizeRange <> "" Then
                    If udtSpecSheet.Name <> "" Then
                        GetSizeCount()
                    
                        If udtSpecSheet.SizeCount = 0 Then
                            sMsg = "No grade rule table has been specified for this style.  Only one size will be available in the Specification Sheet."
                            CustomBox(sMsg, 1)
                            
                            udtSpecSheet.SizeCount = 1
                            ' ReDim with SizeCount 1 gives an upper bound of 1, that is two
                            ' elements, and only index 0 is filled.
                            ReDim udtSpecSheet.Sizes(udtSpecSheet.SizeCount)
                            udtSpecSheet.Sizes(0) = "1"
                        End If
                    Else
                        ' An empty sheet name gets the same warning and single-size fallback as a
                        ' zero size count.
                        sMsg = "No grade rule table has been specified for this style.  Only one size will be available in the Specification Sheet."
                        CustomBox(sMsg, 1)
                    
                        udtSpecSheet.SizeCount = 1
                        ReDim udtSpecSheet.Sizes(udtSpecSheet.SizeCount)
                        udtSpecSheet.Sizes(0) = "1"
                    End If
                Else
                    ' A style without a size range falls back to one size silently.
                    udtSpecSheet.SizeCount = 1
                    ReDim udtSpecSheet.Sizes(udtSpecSheet.SizeCount)
                    udtSpecSheet.Sizes(0) = "1"
                End If
                
                LoadSpecSheetDescriptionArray()

                ' A sheet whose table is not yet in the master table is added there with today's
                ' date as its creation date; otherwise the existing master record is updated.
                If CheckForSpecTableName() = False Then
                    txtDateCreated.Text = GetDate(Today.Date.ToString)
                    udtSpecSheet.DateCreated = txtDateCreated.Text
                    AddNewSpecTableToMasterTable()
                Else
                    UpdateSpecSheetInMasterTable()
                End If

                ' Marks the style as having a spec sheet and saves the style record.
                udtStyle.SpecSheet = True
                UpdateStyleRecord()
            Else
                LoadSpecSheetRecord()

                ' Each photo is shown only when its stored name is non-empty and the file exists
                ' in the image folder; a missing file just leaves the box empty.
                If udtSpecSheet.Image1 <> "" Then
                    If IO.File.Exists(sImagePath & udtSpecSheet.Image1) Then
                        picPhoto1.Load(System.IO.Path.GetFullPath(sImagePath & udtSpecSheet.Image1))
                        picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    End If
                End If

                If udtSpecSheet.Image2 <> "" Then
                    If IO.File.Exists(sImagePath & udtSpecSheet.Image2) Then
                        picPhoto2.Load(System.IO.Path.GetFullPath(sImagePath & udtSpecSheet.Image2))
                        picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    End If
                End If

                If udtSpecSheet.Image3 <> "" Then
                    If IO.File.Exists(sImagePath & udtSpecSheet.Image3) Then
                        picPhoto3.Load(System.IO.Path.GetFullPath(sImagePath & udtSpecSheet.Image3))
                        picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
                    End If
                End If
    
                If udtSpecSheet.DateCreated <> "" Then
                    txtDateCreated.Text = udtSpecSheet.DateCreated
                Else
                    ' A blank stored date shows today's date, which reaches udtSpecSheet only when
                    ' SaveGrid runs.
                    txtDateCreated.Text = GetDate(Today.Date.ToString)
                End If
                    
                If udtSpecSheet.Comments <> "" Then txtNotes.Text = udtSpecSheet.Comments
            End If
        
            ' Binding must come before SetSpecColumns, which indexes GridView1.Columns that only
            ' exist once the table is bound.
            BindDataSQL()
            SetSpecColumns()
            
            lblStyleNum.Caption = "Style Number: " & udtStyle.StyleNum
            lblGarmentType.Caption = "Garment Type: " & udtStyle.sGarmentType

            ' The size range and base size labels are hidden when the style has no size range.
            If udtStyle.SizeRange <> "" Then
                lblSizeRange.Caption = "Size Range: " & udtStyle.SizeRange
            Else
                lblSizeRange.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If
            
            If udtStyle.SizeRange <> "" Then
                lblBaseSize.Caption = "Base Size: " & udtSpecSheet.BaseSize
            Else
                lblBaseSize.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If

            rtfEdit.ReadOnly = gbReleaseMode

            ' Both options are reset on every open; the check box handlers change them only after
            ' loading ends.
            udtSpecSheet.PatternsImage = False
            gbLandscapeMode = False
        
            bIsLoading = False
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub BindDataSQL()
        Try
            ' The sheet name is used as the table name inside brackets with each ] doubled, so a
            ' name such as A]B becomes [A]]B] and is read as one identifier.
            strSQL = "SELECT * FROM [" & Replace(udtSpecSheet.Name, "]", "]]") & "]"
            Dim sA As New SqlCeDataAdapter(strSQL, Connection)
            sA.Fill(SourceDataSet)
        
            tblSpecs.DataSource = SourceDataSet.Tables(0)
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub SetSpecColumns()
        Try
            ' A single text editor with a regex mask of one or more letters, digits, underscores
            ' or spaces; it is assigned only to column 1, so descriptions cannot contain
            ' punctuation such as "/" or ".".
            Dim e As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
            
            tblSpecs.RepositoryItems.Add(e)

            e.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            e.Mask.EditMask = "([a-zA-Z0-9_ ])+"

            ' Forces the grid to create its columns from the bound table so the indexing below
            ' finds them.
            tblSpecs.ForceInitialize()

            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.OptionsView.ShowGroupPanel = False
            GridView1.OptionsView.EnableAppearanceEvenRow = True
            GridView1.OptionsCustomization.AllowColumnMoving = False
            GridView1.OptionsCustomization.AllowColumnResizing = True
            GridView1.OptionsCustomization.AllowSort = False

            GridView1.RowHeight = 25
            GridView1.ColumnPanelRowHeight = 25

            ' The layout assumes the table's column order is ID, description, tolerance, then one
            ' column per size. Column 0 shows the ID as "Num", is read-only and is sorted
            ' ascending, so rows display in ID order even though user sorting is turned off.
            With GridView1.Columns(0)
                .Caption = "Num"
                .OptionsColumn.AllowEdit = False
            
                .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
                
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceCell.Font = New System.Drawing.Font("Verdana", 10)
            End With
        
            With GridView1.Columns(1)
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .Width = 300

                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)

                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                .AppearanceCell.Font = New System.Drawing.Font("Verdana", 10)

                .ColumnEdit = e
            End With
        
            With GridView1.Columns(2)
                .Caption = "Tol"
            
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .Width = 75

                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
                
                .AppearanceCell.Font = New System.Drawing.Font("Verdana", 10)
            End With
        
            ' Column h is captioned from Sizes(h - 3), so column 3 with Sizes(0) = "1" reads "Size
            ' 1". The count of size columns comes from the table, not from SizeCount, so Sizes
            ' needs at least Columns.Count - 3 elements.
            For h As Integer = 3 To GridView1.Columns.Count - 1
                With GridView1.Columns(h)
                    .SortOrder = DevExpress.Data.ColumnSortOrder.None
                    .Width = 75
                    .Caption = "Size " & udtSpecSheet.Sizes(h - 3).ToString

                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceHeader.Font = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
                    
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceCell.Font = New System.Drawing.Font("Verdana", 10)
                End With
            Next h
        
            tblSpecs.MainView = GridView1
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub btnOpenPhoto_Click(sender As Object, e As EventArgs) Handles btnOpen3.Click, btnOpen2.Click, btnOpen1.Click
        Dim sImageFileName As String
        Dim sExt As String
        Dim sName As String
        ' Each button's Tag (1 to 3) selects the photo slot, used both for picPhoto and for Image1
        ' to Image3.
        Dim iIndex As Integer = CType(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag, Integer)
        Dim sSelectedFile As String

        GetReportsFilePath("Spec", udtFilePaths.ReportCurrPath, sImagePath)
        ' The image folder is kept as the destination passed to OpenPhoto together with the new
        ' name and the chosen file.
        sSelectedFile = sImagePath

        Try
            CD1.DefaultExt = ".png"
            ' With AddExtension on, a typed name without an extension gets .png.
            CD1.Filter = "PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = ""

            If CD1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The old picture is cleared only after OK, so cancelling leaves the slot as it
                ' was.
                picPhoto(iIndex).Image = Nothing

                sImageFileName = CD1.FileName

                If sImageFileName <> "" Then
                    sExt = GetFileExtension(sImageFileName)
                    ' The stored name is the style number, "_photo", the slot and the original
                    ' extension; with style S100, slot 2 and a chosen a.jpg, it is S100_photo2.jpg
                    ' if GetFileExtension returns ".jpg".
                    sName = udtStyle.StyleNum & "_photo" & CType(iIndex, String) & sExt
                    Select Case iIndex
                        Case 1
                            udtSpecSheet.Image1 = sName
                        Case 2
                            udtSpecSheet.Image2 = sName
                        Case 3
                            udtSpecSheet.Image3 = sName
                    End Select

                    OpenPhoto(iIndex, sSelectedFile, sName, sImageFileName)
                End If
            End If

            ' Any use of the dialog, even a cancel, marks the sheet as unsaved.
            bSaveGrid = False
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub btnClearPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear3.Click, btnClear2.Click, btnClear1.Click
        Dim iIndex As Integer = CType(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag, Integer)

        Try
            sMsg = "This command cannot be undone. Clear the image?"
            iResponse = CustomBox(sMsg, 2)
            
            ' A response of 2 is what proceeds here, as it is for Delete and Done.
            If iResponse = 2 Then
                GetReportsFilePath("Spec", udtFilePaths.ReportCurrPath, sImagePath)

                Select Case iIndex
                    Case 1
                        picPhoto(1).Image = Nothing
                        ' With no stored image the path is just the folder, and File.Exists
                        ' returns False for a directory, so nothing is deleted. A file reported in
                        ' use stays on disk, but its stored name is cleared either way.
                        If IO.File.Exists(sImagePath & udtSpecSheet.Image1) And Not FileInUse(sImagePath & udtSpecSheet.Image1) Then Kill(sImagePath & udtSpecSheet.Image1)
                        udtSpecSheet.Image1 = ""
                    Case 2
                        picPhoto(2).Image = Nothing
                        If IO.File.Exists(sImagePath & udtSpecSheet.Image2) And Not FileInUse(sImagePath & udtSpecSheet.Image2) Then Kill(sImagePath & udtSpecSheet.Image2)
                        udtSpecSheet.Image2 = ""
                    Case 3
                        picPhoto(3).Image = Nothing
                        If IO.File.Exists(sImagePath & udtSpecSheet.Image3) And Not FileInUse(sImagePath & udtSpecSheet.Image3) Then Kill(sImagePath & udtSpecSheet.Image3)
                        udtSpecSheet.Image3 = ""
                End Select
            End If

            bSaveGrid = False
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub btnAdd_ItemClick(sender As Object, e As EventArgs) Handles btnAdd.ItemClick
        Try
            ' AddNewRow raises InitNewRow, which assigns the ID; the new row reaches the database
            ' only when SaveGrid or Delete next runs an Update.
            GridView1.MoveFirst()
            GridView1.AddNewRow()
            
            bSaveGrid = False
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub gridView1_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) _
        Handles GridView1.InitNewRow
        Try
            ' The new row's ID is one more than the highest existing ID, or the row count when the table is empty.
            Dim oMaxID As Object = SourceDataSet.Tables(0).Compute("Max(ID)", "")
            If IsDBNull(oMaxID) Then
                Me.GridView1.SetRowCellValue(e.RowHandle, "ID", GridView1.RowCount)
            Else
                ' Example: existing IDs 1, 2 and 5 give Max 5, so the new row gets ID 6.
                Me.GridView1.SetRowCellValue(e.RowHandle, "ID", Convert.ToInt32(oMaxID) + 1)
            End If
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub gridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        If bIsLoading = False Then
            Try
                ' Only size columns are checked, indexes 3 to SizeCount + 2; with SizeCount 4 that
                ' is columns 3 to 6. Negative values show in bold red.
                If e.Column.AbsoluteIndex > 2 And e.Column.AbsoluteIndex < udtSpecSheet.SizeCount + 3 Then
                    If System.DBNull.Value.Equals(e.CellValue) = False Then
                        If e.CellValue IsNot Nothing AndAlso CType(e.CellValue, Double) < 0 Then
                            e.Appearance.ForeColor = Color.Red
                            e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(sFunction, ex)
            End Try
        End If
    End Sub

    Private Sub btnDelete_ItemClick(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        sMsg = "Delete selected description?"
        iResponse = CustomBox(sMsg, 2)
        
        If iResponse = 2 Then
            Dim iRow As Integer = GridView1.FocusedRowHandle
            
            ' The deletion is written to the database at once. The command builder generates its
            ' commands from the SELECT in strSQL, which needs the table to have a primary key, and
            ' Update also sends any other pending edits in SourceDataSet.
            GridView1.DeleteRow(iRow)
            tblSpecs.RefreshDataSource()
            
            Try
                Dim sA As New SqlCeDataAdapter(strSQL, Connection)
                Dim sB As New SqlCeCommandBuilder(sA)

                sA.Update(SourceDataSet)
            Catch ex As Exception
                Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(sFunction, ex)
            End Try
            
            ' The sheet stays marked unsaved even though the delete is already stored, so Done
            ' still prompts.
            bSaveGrid = False
        End If
    End Sub

    Private Sub GridView1_ShownEditor(sender As Object, e As EventArgs) Handles GridView1.ShownEditor
        ' Once an editor has been shown, later cell editors open on mouse up.
        GridView1.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseUp
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        If bSaveGrid = False Then
            sMsg = "Specification sheet has not been saved.  Save specification sheet?"
            iResponse = CustomBox(sMsg, 2)

            If iResponse = 2 Then
                Call SaveGrid()
            End If
        End If

        ' The form is disposed before gsFormFlag points ShowForm at the welcome form.
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        Try
            ' Printing always saves and rebuilds the preview first, whether or not the program is
            ' in retail mode.
            SaveGrid()
            CreateGarmentSpecsSummary()
            PrintRTFDocument(True, ctrlPrintLink)
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btrnReport.ItemClick
        Try
            ' Only in retail mode is the preview written to ReportCurrPath and its path handed
            ' over through the gsReport globals; in evaluation mode the report form opens with
            ' those globals left as they were.
            If gbRetailMode = True Then
                Call SaveGrid()
                CreateGarmentSpecsSummary()

                sFileName = udtFilePaths.ReportCurrPath & udtSpecSheet.Name & ".DOCX"
                rtfEdit.SaveDocument(sFileName, DocumentFormat.OpenXml)

                gsReportName = udtSpecSheet.Name
                gsReportDocLoad = sFileName
                gsReportDocSave = gsReportDocLoad
            End If

            ' Lets the report form know which form it came from.
            gsPrevFormLoadedFlag = Me.Name

            Me.Dispose()
            gsFormFlag = "frmReport"
            ShowForm()
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  Saving specification sheets has been disabled."
            CustomBox(sMsg, 1)

            Exit Sub
        End If
        
        Try
            SaveGrid()
            CreateGarmentSpecsSummary()
            ' Same path as the Report button, which uses ".DOCX"; Windows file names ignore case,
            ' so both write the same file.
            rtfEdit.SaveDocument(udtFilePaths.ReportCurrPath & udtSpecSheet.Name & ".docx", DocumentFormat.OpenXml)
            
            sMsg = "The specification sheet has been saved."
            TimedDialog(sMsg, 3000)
            
            bSaveGrid = True
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub
    
    Private Sub SaveGrid()
        ' Lets pending window messages run before the notes, date and grid values are read.
        Application.DoEvents()

        ' The notes text is stored trimmed, so empty notes clear the previous Comments. A blank
        ' date leaves the stored value unchanged.
        udtSpecSheet.Comments = Trim(txtNotes.Text)
        If txtDateCreated.Text <> "" Then udtSpecSheet.DateCreated = txtDateCreated.Text

        UpdateSpecSheetInMasterTable()
        
        ' PostEditor commits the open cell editor and UpdateCurrentRow ends editing of the focused
        ' row; because And does not short-circuit, both are called, and the database is written
        ' only when both return True.
        Dim iView As DevExpress.XtraGrid.Views.Base.ColumnView = CType(tblSpecs.FocusedView, DevExpress.XtraGrid.Views.Base.ColumnView)
        
        If iView.PostEditor And iView.UpdateCurrentRow Then
            Try
                Dim sA As New SqlCeDataAdapter(strSQL, Connection)
                Dim sB As New SqlCeCommandBuilder(sA)
                
                sA.Update(SourceDataSet)

                ' The adapter is disposed after each save; a new one is built from strSQL on the
                ' next save.
                sA.Dispose()
            Catch ex As Exception
                Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(sFunction, ex)
            End Try
        End If
    End Sub
    
    Private Sub btnBack_ItemClick(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        ' Returns to the setup form without the save prompt Done gives, and without changing
        ' gsFormFlag.
        Me.Dispose()
        frmSpecSetup.MdiParent = frmMain
        frmSpecSetup.Show()
    End Sub
    
    Private Sub chkPatternsPic_CheckedChanged(sender As Object, e As EventArgs) Handles chkPatternsPic.CheckedChanged
        ' The value is reset to False on each load and changes only after loading ends.
        If bIsLoading = False Then udtSpecSheet.PatternsImage = chkPatternsPic.Checked
    End Sub

    Private Sub btnExportCSV_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportCSV.ItemClick
        Dim sFileName As String
        Dim sOutputFile As String = ""

        ' The export goes to ReportCurrPath under the sheet's name and is opened with the program
        ' associated with its extension once the file exists; the grid is exported as displayed,
        ' with its captions.
        GetReportsFilePath("Spec", udtFilePaths.ReportCurrPath, sOutputFile)
        sFileName = udtFilePaths.ReportCurrPath & udtSpecSheet.Name & ".csv"
        GridView1.ExportToCsv(sFileName)

        If IO.File.Exists(sFileName) Then Process.Start(sFileName)
    End Sub

    Private Sub btnExportDOCX_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportDOCX.ItemClick
        Dim sFileName As String
        Dim sOutputFile As String = ""

        GetReportsFilePath("Spec", udtFilePaths.ReportCurrPath, sOutputFile)
        ' btnSave and btnReport write the merged summary to the sheet's name with .docx, so the
        ' grid-only export takes a name of its own.
        sFileName = udtFilePaths.ReportCurrPath & udtSpecSheet.Name & "_Table.docx"
        GridView1.ExportToDocx(sFileName)

        If IO.File.Exists(sFileName) Then Process.Start(sFileName)
    End Sub

    Private Sub btnExportPDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportPDF.ItemClick
        Dim sFileName As String
        Dim sOutputFile As String = ""

        GetReportsFilePath("Spec", udtFilePaths.ReportCurrPath, sOutputFile)
        sFileName = udtFilePaths.ReportCurrPath & udtSpecSheet.Name & ".pdf"
        ' Same pattern as the CSV export, using the sheet name with .pdf.
        GridView1.ExportToPdf(sFileName)

        If IO.File.Exists(sFileName) Then Process.Start(sFileName)
    End Sub

    Private Sub TextBoxes_Enter(sender As Object, e As EventArgs) Handles txtNotes.Enter
        ' Only txtNotes calls this, and its Tag is the index the context menu passes to
        ' ClickedTextBox.
        senderTag = CType(DirectCast(sender, FocusedTextBox.FocusedTextBox).Tag, Integer)
    End Sub

    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click, CopyToolStripMenuItem.Click, PasteToolStripMenuItem.Click, SelectAllToolStripMenuItem.Click
        ' If no text box has been entered yet, senderTag is still -1 when the menu acts.
        menuTag = CType(DirectCast(sender, ToolStripMenuItem).Tag, Integer)
        
        Try
            Select Case menuTag
                Case 0
                    ClickedTextBox(senderTag).Cut()
                Case 1
                    ClickedTextBox(senderTag).Copy()
                Case 2
                    ClickedTextBox(senderTag).Paste()
                Case 3
                    ClickedTextBox(senderTag).SelectAll()
            End Select
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Me.Name & " " & sFunction, ex)
        End Try
    End Sub
    
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        ' Opening the second tab rebuilds the preview from the grid as it stands, without saving
        ' to the database.
        If e.Page Is tabAll.TabPages(1) Then CreateGarmentSpecsSummary()
    End Sub
    
    Private Sub CreateGarmentSpecsSummary()
        Try
            ' Starts wordProcessor from an empty document, so the merge never carries content from
            ' an earlier call.
            wordProcessor.CreateNewDocument(False)

            ' Each part file is deleted before it is regenerated, so the Exists checks below only
            ' see files written during this call.
            If IO.File.Exists(sSpecSummaryName) Then Kill(sSpecSummaryName)
            PrintSpecSheetRTF(sSpecSummaryName)
        
            If IO.File.Exists(sTableName) Then Kill(sTableName)
            GridView1.ExportToDocx(sTableName)

            If IO.File.Exists(sCompanyFile) Then Kill(sCompanyFile)
            CreateCompanyInfo()

            ' The merge order is summary, new section, grid table, new section, company info; a
            ' part whose file was not produced is skipped, and the merge file is saved after each
            ' step.
            If IO.File.Exists(sSpecSummaryName) Then wordProcessor.Document.AppendDocumentContent(sSpecSummaryName, DocumentFormat.OpenXml)
            wordProcessor.SaveDocument(sMergeFileName, DocumentFormat.OpenXml)
            ' AppendSection makes the next part start in its own section.
            wordProcessor.Document.AppendSection()
        
            If IO.File.Exists(sTableName) Then wordProcessor.Document.AppendDocumentContent(sTableName, DocumentFormat.OpenXml)
            wordProcessor.SaveDocument(sMergeFileName, DocumentFormat.OpenXml)
            wordProcessor.Document.AppendSection()

            If IO.File.Exists(sCompanyFile) Then wordProcessor.Document.AppendDocumentContent(sCompanyFile, DocumentFormat.OpenXml)
            wordProcessor.SaveDocument(sMergeFileName, DocumentFormat.OpenXml)
        
            ' The preview is loaded from the merge file and then reloaded through RTFLoadDocument.
            ' Page style and the footer carrying the sheet name are applied to rtfEdit only after
            ' the merge file is saved, so the copy that Save and Report write from rtfEdit has
            ' them and sMergeFileName does not.
            If IO.File.Exists(sMergeFileName) Then rtfEdit.LoadDocument(sMergeFileName, DocumentFormat.OpenXml)
            wordProcessor.SaveDocument(sMergeFileName, DocumentFormat.OpenXml)
        
            If IO.File.Exists(sMergeFileName) Then
                RTFLoadDocument(rtfEdit, sMergeFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtSpecSheet.Name, True)
            End If
        Catch ex As Exception
            Dim sFunction As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunction, ex)
        End Try
    End Sub

    Private Sub chkLandscape_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkLandscape.CheckedChanged
        If bIsLoading = False Then
            ' The global is set before the preview is rebuilt, so the rebuild sees the new
            ' orientation setting.
            gbLandscapeMode = chkLandscape.Checked
            CreateGarmentSpecsSummary()
        End If
    End Sub

    Private Sub btnZoomIn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomIn.ItemClick
        Dim iStep As Integer = 5
        ' The zoom is taken as a whole percent and stepped by 5; a factor of 1.0 becomes 100, then
        ' 105, giving 1.05, and 0.987 rounds to 99 and becomes 1.04.
        Dim iZoom As Integer = CType((rtfEdit.ActiveView.ZoomFactor * 100), Integer)

        rtfEdit.ActiveView.ZoomFactor = (iZoom + iStep) / 100.0F
    End Sub
    
    Private Sub btnZoomOut_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomOut.ItemClick
        Dim iStep As Integer = 5
        ' Same conversion as zooming in, stepping down by 5 percent, so 1.0 becomes 0.95.
        Dim iZoom As Integer = CType((rtfEdit.ActiveView.ZoomFactor * 100), Integer)

        rtfEdit.ActiveView.ZoomFactor = (iZoom - iStep) / 100.0F
    End Sub
End Class
