' Edits one style's sewing specification sheet in a DevExpress grid, photo slots and a notes box,
' backed by a per-style table in a SQL Server Compact database. On load the form derives the
' sheet's table name from the style number, creates or loads its master record, binds the table to
' the grid through the shared connection and data set, and builds a Word document preview. The
' preview is rebuilt the same way on load, on print, on save and when the preview tab is opened:
' delete the old file, print the sheet to it, then load it into the rich edit control. Grid
' changes stay in the data set until SaveGrid or a row delete pushes them back through a command
' builder. The bSaveGrid flag tracks whether the sheet has been saved; only the Save button sets
' it to True.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Imports System.Data.SqlServerCe

Public Class frmSewingSpecSheet

    ''' <summary>
    ''' Stays True until Load finishes so that CheckedChanged events raised while controls are
    ''' filled do not overwrite udtSpecSheet.PatternsImage.
    ''' </summary>
    Dim bIsLoading As Boolean = True        'control variable
    Dim sMsg As String                      'message to user
    Dim iResponse As Integer                'Msgbox response number
    ''' <summary>
    ''' False means there are unsaved changes; the photo, grid and delete handlers reset it, and
    ''' btnDone prompts to save while it is False.
    ''' </summary>
    Dim bSaveGrid As Boolean                'control variable
    ''' <summary>
    ''' Holds the Tag of the last text box entered; it stays -1 until a text box takes focus, and
    ''' the context menu handler indexes ClickedTextBox with it.
    ''' </summary>
    Dim senderTag As Integer = -1           'record which textbox sent enterfocus event
    Dim menuTag As Integer = -1             'record which menu item was clicked
    Dim sFileName As String
    Dim sImagePath As String
    ''' <summary>
    ''' Set once in BindDataSQL and reused by the delete and save adapters, so those handlers rely
    ''' on BindDataSQL having run first.
    ''' </summary>
    Dim strSQL As String
    ''' <summary>
    ''' Every adapter on the form shares this one connection built from gsSpecsData.
    ''' </summary>
    Dim Connection As New SqlCeConnection(gsSpecsData)
    ''' <summary>
    ''' Only Tables(0) is used; it is the grid's data source and the data the adapters write back.
    ''' </summary>
    Dim SourceDataSet As New DataSet

    Private Sub frmSewingSpecSheet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            giStylesFormFlag = 4            'trigger save when leave form event is fired AND validation methods in UpdateData module
            gsFormFlag = Me.Name
            Call LoadSewingSpecSheetArrays()
            ' The style number becomes the table name. If either check returns True the name gets
            ' an "A_" prefix, so style "X1" gives "A_X1_Sewing" in that case and "X1_Sewing"
            ' otherwise.
            If CheckForInvalidTableName(udtStyle.StyleNum) = True Then
                udtSpecSheet.Name = "A_" & udtStyle.StyleNum & "_Sewing"
            ElseIf CheckFirstLetterInTableName(udtStyle.StyleNum) = True Then
                udtSpecSheet.Name = "A_" & udtStyle.StyleNum & "_Sewing"
            Else
                udtSpecSheet.Name = udtStyle.StyleNum & "_Sewing"
            End If

            GetReportsFilePath("Sewing Spec", udtFilePaths.ReportCurrPath, sImagePath)
            ' False creates a master record for a new table or refreshes the existing one, then
            ' marks the style as having a sewing sheet. True loads the saved record and fills the
            ' photos, date and notes from it.
            Select Case udtSpecSheet.EditFlag
                Case False
                    Call LoadSpecSheetDescriptionArray()
                    If CheckForSewingSpecTableName() = False Then       'Add new sewingspecsheet
                        txtDateCreated.Text = GetDate(Today.Date.ToString)
                        udtSpecSheet.DateCreated = txtDateCreated.Text
                        AddNewSpecTableToMasterTable()
                    Else                                                'else update sewing spec sheet master to record
                        UpdateSpecSheetInMasterTable()
                    End If
                    udtStyle.SewingSpecSheet = True
                    UpdateStyleRecord()
                Case True
                    LoadSpecSheetRecord()
                    Call LoadSpecSheetDescriptionArray()
                    ' Each photo is loaded only when its stored file name is not empty and that
                    ' file exists in the sewing spec image folder; otherwise the picture box stays
                    ' empty.
                    If Not udtSpecSheet.Image1 = "" Then
                        If File.Exists(sImagePath & udtSpecSheet.Image1) = True Then
                            picPhoto1.Load(System.IO.Path.GetFullPath(sImagePath & udtSpecSheet.Image1))
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                        End If
                    End If
                    If Not udtSpecSheet.Image2 = "" Then
                        If File.Exists(sImagePath & udtSpecSheet.Image2) = True Then
                            picPhoto2.Load(System.IO.Path.GetFullPath(sImagePath & udtSpecSheet.Image2))
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                        End If
                    End If
                    If Not udtSpecSheet.Image3 = "" Then
                        If File.Exists(sImagePath & udtSpecSheet.Image3) = True Then
                            picPhoto3.Load(System.IO.Path.GetFullPath(sImagePath & udtSpecSheet.Image3))
                            picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
                        End If
                    End If
                    If Not udtSpecSheet.DateCreated = "" Then
                        txtDateCreated.Text = udtSpecSheet.DateCreated
                    End If
                    If Not udtSpecSheet.Comments = "" Then
                        txtNotes.Text = udtSpecSheet.Comments
                    End If
            End Select

            ' The grid must be bound before SetSpecColumns runs, because that method addresses the
            ' columns by position and they exist only after binding.
            BindDataSQL()
            SetSpecColumns()
            lblStyleNum.Caption = "Style Number: " & udtStyle.StyleNum
            lblGarmentType.Caption = "Garment Type: " & udtStyle.sGarmentType

            'load rtf with spec sheet by having it print the spec sheet to the doc file and then load it
            GetDOCXPath("Sewing Spec", sFileName)
            ' The old file is deleted first, so the later File.Exists check succeeds only if this
            ' print actually produced a new document.
            If File.Exists(sFileName) = True Then Kill(sFileName)
            PrintSewingSpecSheetRTF(sFileName)
            If File.Exists(sFileName) = True Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtSpecSheet.Name, True)
            End If

            ' The preview is read-only when gbReleaseMode is True.
            rtfEdit.ReadOnly = gbReleaseMode

            ' Set after the checkbox events have been suppressed, so the flag always starts True
            ' when the form opens, whatever the checkbox shows.
            udtSpecSheet.PatternsImage = True
            bIsLoading = False

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub BindDataSQL()
        'bind the spec sheet table to the grid
        Try

            ' The name is wrapped in square brackets and any "]" inside it is doubled, so a name
            ' such as "A]B" becomes [A]]B] and stays one identifier.
            strSQL = "SELECT * FROM [" & Replace(udtSpecSheet.Name, "]", "]]") & "]"

            Dim adapter As New SqlCeDataAdapter(strSQL, Connection)
            ' Fill adds to SourceDataSet, so this method is meant to run once per form instance;
            ' Tables(0) is the first table filled.
            adapter.Fill(SourceDataSet)
            tblSpecs.DataSource = SourceDataSet.Tables(0)

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Columns are configured by index, so the table's column order must be ID, sequence,
    ''' description, then the stitch class column.
    ''' </summary>
    Private Sub SetSpecColumns()
        'sets spec columns
        Try
            Dim oEditCode As New RepositoryItemTextEdit 'restrcits to letters and numbers and spaces for SewingCode column
            tblSpecs.RepositoryItems.Add(oEditCode)
            oEditCode.Mask.MaskType = Mask.MaskType.RegEx
            oEditCode.Mask.EditMask = "([a-zA-Z0-9_ ])+"
            ' ForceInitialize creates the view's columns from the bound table so that
            ' GridView1.Columns(0) to (3) can be set below.
            tblSpecs.ForceInitialize()
            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.OptionsView.ShowGroupPanel = False
            GridView1.OptionsView.EnableAppearanceEvenRow = True
            GridView1.OptionsCustomization.AllowColumnMoving = False
            GridView1.OptionsCustomization.AllowColumnResizing = True
            ' With user sorting off, the ascending sort on the hidden ID column is the only
            ' ordering, so rows appear in ID order.
            GridView1.OptionsCustomization.AllowSort = False
            GridView1.RowHeight = 25
            GridView1.ColumnPanelRowHeight = 25

            'set big spec sheet table column values
            'ID
            With GridView1.Columns(0)
                .Caption = "Num"
                .OptionsColumn.AllowEdit = False
                .SortOrder = ColumnSortOrder.Ascending
                .AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, FontStyle.Bold)
                .AppearanceCell.Font = New System.Drawing.Font("Verdana", 10)
                ' ID is hidden and read-only; its values come only from InitNewRow.
                .Visible = False
            End With
            'Seq Num
            With GridView1.Columns(1)
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .Width = 50
                .AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near
                .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, FontStyle.Bold)
                .AppearanceCell.Font = New System.Drawing.Font("Verdana", 10)
            End With
            'Description
            With GridView1.Columns(2)
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .Width = 400
                .AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near
                .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, FontStyle.Bold)
                .ColumnEdit = oEditCode
                .AppearanceCell.Font = New System.Drawing.Font("Verdana", 10)
            End With
            'populate column
            Dim oComboBoxCode As New RepositoryItemComboBox
            ' The description drop-down offers the SpecDescCount entries loaded by
            ' LoadSpecSheetDescriptionArray during Load.
            For i = 0 To udtSpecTemplate.SpecDescCount - 1
                oComboBoxCode.Items.Add(udtSpecTemplate.SpecDesc(i))
            Next
            oComboBoxCode.DropDownRows = 10
            oComboBoxCode.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10)
            tblSpecs.RepositoryItems.Add(oComboBoxCode)
            ' This replaces the masked editor assigned to the same column above, so the
            ' description column is edited through the drop-down list.
            GridView1.Columns(2).ColumnEdit = oComboBoxCode

            'SampleNum column
            With GridView1.Columns(3)
                .SortOrder = ColumnSortOrder.None
                .Width = 100
                .AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, FontStyle.Bold)
                .AppearanceCell.Font = New System.Drawing.Font("Verdana", 10)
            End With

            tblSpecs.MainView = GridView1

            'populate column
            Dim oComboBoxSampleNum As New RepositoryItemComboBox
            ' The stitch class column offers this fixed list of 28 "Class" entries.
            oComboBoxSampleNum.Items.AddRange(New Object() {"Class 101", "Class 103", "Class 104", "Class 200", "Class 301", "Class 304", "Class 306", _
                                                            "Class 314", "Class 401", "Class 402", "Class 404", "Class 406", "Class 407", "Class 501", _
                                                            "Class 502", "Class 503", "Class 504", "Class 505", "Class 512", "Class 514", "Class 515", _
                                                            "Class 516", "Class 519", "Class 521", "Class 602", "Class 605", "Class 607", "Class 700"})
            oComboBoxSampleNum.DropDownRows = 10
            oComboBoxSampleNum.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10)
            tblSpecs.RepositoryItems.Add(oComboBoxSampleNum)
            GridView1.Columns(3).ColumnEdit = oComboBoxSampleNum


        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnOpenPhoto_Click(sender As Object, e As EventArgs) Handles btnOpen1.Click, btnOpen2.Click, btnOpen3.Click
        'opens stock photo image file and load into picPhoto control and updates sewin spec sheet image file array
        Dim iNum As Integer = CType(CType(sender, SimpleButton).Tag, Integer)
        Dim sImageFileStr As String
        Dim sExtensionStr As String
        Dim sNewNameStr As String
        GetReportsFilePath("Sewing Spec", udtFilePaths.ReportCurrPath, sImagePath)
        Dim sDestinationPath As String = sImagePath

        Try
            CD1.DefaultExt = ".png"
            CD1.Filter = "PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = ""
            If CD1.ShowDialog() = DialogResult.OK Then
                'release photo image to allow for file copy
                picPhoto(iNum).Image = Nothing

                sImageFileStr = CD1.FileName   'full path user selected
                If Not sImageFileStr = "" Then

                    sExtensionStr = GetFileExtension(sImageFileStr)
                    ' The copied file gets a name built from the style and slot, for example style
                    ' "S100" in slot 2 gives "S100_photo2" plus the source file's extension, so a
                    ' new pick for a slot replaces the name kept for it.
                    sNewNameStr = udtStyle.StyleNum & "_photo" & iNum & sExtensionStr

                    'update udtsewingspecsheet array and save to DB
                    Select Case iNum
                        Case 1
                            ' The record field is updated before OpenPhoto runs; it reaches the
                            ' database on the next SaveGrid through UpdateSpecSheetInMasterTable.
                            udtSpecSheet.Image1 = sNewNameStr
                        Case 2
                            udtSpecSheet.Image2 = sNewNameStr
                        Case 3
                            udtSpecSheet.Image3 = sNewNameStr
                    End Select

                    Call OpenPhoto(iNum, sDestinationPath, sNewNameStr, sImageFileStr)
                End If

            End If
            ' This runs even when the dialog is cancelled, so opening the dialog alone marks the
            ' sheet as unsaved.
            bSaveGrid = False
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnClearPhoto_Click(sender As Object, e As EventArgs) Handles btnClear1.Click, btnClear2.Click, btnClear3.Click
        Dim iNum As Integer = CType(CType(sender, SimpleButton).Tag, Integer)
        Try
            sMsg = "This command cannot be undone. Clear photo?"
            iResponse = CustomBox(sMsg, 2)
            ' A response of 2 is treated as the user's yes throughout this form.
            If iResponse = 2 Then
                GetReportsFilePath("Sewing Spec", udtFilePaths.ReportCurrPath, sImagePath)
                Select Case iNum
                    Case 1
                        picPhoto(1).Image = Nothing
                        ' The file is deleted only when it exists and is not in use; the stored
                        ' name is cleared in either case.
                        If File.Exists(sImagePath & udtSpecSheet.Image1) = True And FileInUse(sImagePath & udtSpecSheet.Image1) = False Then
                            Kill(sImagePath & udtSpecSheet.Image1)
                        End If
                        udtSpecSheet.Image1 = ""
                    Case 2
                        picPhoto(2).Image = Nothing
                        If File.Exists(sImagePath & udtSpecSheet.Image2) = True And FileInUse(sImagePath & udtSpecSheet.Image2) = False Then
                            Kill(sImagePath & udtSpecSheet.Image2)
                        End If
                        udtSpecSheet.Image2 = ""
                    Case 3
                        picPhoto(3).Image = Nothing
                        If File.Exists(sImagePath & udtSpecSheet.Image3) = True And FileInUse(sImagePath & udtSpecSheet.Image3) = False Then
                            Kill(sImagePath & udtSpecSheet.Image3)
                        End If
                        udtSpecSheet.Image3 = ""
                End Select
            End If
            bSaveGrid = False
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnAdd_ItemClick(sender As Object, e As EventArgs) Handles btnAdd.ItemClick
        Try
            ' The new row is initialised by InitNewRow and stays only in the data set until
            ' SaveGrid writes it.
            GridView1.MoveFirst()
            GridView1.AddNewRow()
            bSaveGrid = False
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub gridView1_InitNewRow(sender As Object, e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridView1.InitNewRow
        ' The new row's ID is one more than the highest existing ID, or the row count when the table is empty.
        Dim oMaxID As Object = SourceDataSet.Tables(0).Compute("Max(ID)", "")
        If IsDBNull(oMaxID) Then
            GridView1.SetRowCellValue(e.RowHandle, "ID", GridView1.RowCount)
        Else
            GridView1.SetRowCellValue(e.RowHandle, "ID", Convert.ToInt32(oMaxID) + 1)
        End If
    End Sub

    Private Sub btnDelete_ItemClick(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        Try
            sMsg = "Delete selected description?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                Dim nRow As Integer = GridView1.FocusedRowHandle
                ' Unlike added or edited rows, a delete is written to the database at once through
                ' a new adapter and command builder built on strSQL.
                GridView1.DeleteRow(nRow)
                tblSpecs.RefreshDataSource()
                Dim adapter As New SqlCeDataAdapter(strSQL, Connection)
                Dim cmdb As New SqlCeCommandBuilder(adapter)
                adapter.Update(SourceDataSet)
                bSaveGrid = False
            End If
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub GridView1_ShownEditor(sender As Object, e As EventArgs) Handles GridView1.ShownEditor
        ' After the first editor has been shown, later editors open on mouse release instead of on
        ' the first click.
        GridView1.OptionsBehavior.EditorShowMode = EditorShowMode.MouseUp
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        'unload form

        If bSaveGrid = False Then
            sMsg = "Specification sheet has not been saved.  Save specification sheet?"
            iResponse = CustomBox(sMsg, 2)
            ' SaveGrid writes the notes, master record and grid rows but does not regenerate or
            ' save the document file.
            If iResponse = 2 Then SaveGrid()
        End If
        ' The form is disposed before ShowForm runs, and gsFormFlag tells ShowForm to open the
        ' welcome form next.
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        Call ShowForm()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        'prints to primary printer or prints to print dialog to main screen of frmprint.
        Try
            ' Saving first means the document printed below is built from the data just written,
            ' including any edit still open in the grid.
            SaveGrid()
            GetDOCXPath("Sewing Spec", sFileName)
            If File.Exists(sFileName) = True Then Kill(sFileName)
            PrintSewingSpecSheetRTF(sFileName)
            If File.Exists(sFileName) = True Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtSpecSheet.Name, True)
                ' Printing happens only when the regenerated file exists.
                PrintRTFDocument(True, ctrlPrintLink)
            End If
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btrnReport.ItemClick
        ' This local variable hides the form field of the same name, so the path read here does
        ' not change the field used by the photo handlers.
        Dim sImagePath As String = ""
        Try
            ' Outside retail mode nothing is saved or generated, and the handler goes straight to
            ' the report form.
            If gbRetailMode = True Then
                SaveGrid()
                GetReportsFilePath("Sewing Spec", udtFilePaths.ReportCurrPath, sImagePath)
                ' The report document is written directly to the report folder under the sheet's
                ' table name with a ".DOCX" extension.
                sFileName = udtFilePaths.ReportCurrPath & udtSpecSheet.Name & ".DOCX"
                If File.Exists(sFileName) = True Then Kill(sFileName)
                PrintSewingSpecSheetRTF(sFileName)
                'set report location
                gsReportName = udtSpecSheet.Name
                gsReportDocLoad = sFileName
                ' The save target is given without an extension.
                gsReportDocSave = udtFilePaths.ReportCurrPath & udtSpecSheet.Name
            End If
            gsPrevFormLoadedFlag = Me.Name
            Me.Dispose()
            gsFormFlag = "frmReport"
            Call ShowForm()
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        ' In evaluation mode the handler stops here, so nothing is saved and bSaveGrid is left
        ' unchanged.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  Saving sewing specification sheets has been disabled."
            Call CustomBox(sMsg, 1)
            Exit Sub
        End If
        Try
            SaveGrid()
            GetReportsFilePath("Sewing Spec", udtFilePaths.ReportCurrPath, sImagePath)
            GetDOCXPath("Sewing Spec", sFileName)
            If File.Exists(sFileName) = True Then Kill(sFileName)
            PrintSewingSpecSheetRTF(sFileName)
            If File.Exists(sFileName) = True Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtSpecSheet.Name, True)
                ' The rebuilt preview, with page style and footer applied, is saved in OpenXml
                ' format to the report folder under the sheet's table name.
                rtfEdit.SaveDocument(udtFilePaths.ReportCurrPath & udtSpecSheet.Name & ".docx", DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If
            sMsg = "The specification sheet has been saved."      'message to user
            Call TimedDialog(sMsg, 3000)
            ' Only this handler marks the sheet as saved; SaveGrid alone does not, so Print and
            ' Report leave the flag as it was.
            bSaveGrid = True
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub SaveGrid()
        Try
            ' The notes text is stored trimmed, so empty notes clear the previous Comments.
            udtSpecSheet.Comments = Trim(txtNotes.Text)
            ' The master record is written before the grid, so it is saved even when the grid
            ' update below stops early.
            UpdateSpecSheetInMasterTable()
            Dim CurView As ColumnView = tblSpecs.FocusedView
            With CurView
                ' PostEditor commits the value in an open cell editor and UpdateCurrentRow pushes
                ' the focused row into the data set. If either returns False the grid rows are not
                ' written and no message is shown.
                If .PostEditor() And .UpdateCurrentRow() Then
                    Dim adapter As New SqlCeDataAdapter(strSQL, Connection)
                    ' The command builder creates the insert, update and delete commands from the
                    ' SELECT in strSQL when Update needs them.
                    Dim cmdb As New SqlCeCommandBuilder(adapter)
                    adapter.Update(SourceDataSet)
                    adapter.Dispose()
                Else : Exit Sub
                End If
            End With
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    Private Sub btnBack_ItemClick(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        ' Leaving this way skips the unsaved-changes prompt that btnDone shows.
        Me.Dispose()
        frmSpecSetup.MdiParent = frmMain
        frmSpecSetup.Show()
    End Sub

    Private Sub chkPatternsPic_CheckedChanged(sender As Object, e As EventArgs) Handles chkPatternsPic.CheckedChanged
        ' During load the event is ignored; afterwards the flag follows the checkbox.
        If bIsLoading = False Then
            udtSpecSheet.PatternsImage = chkPatternsPic.Checked     'set flag to real status
            Exit Sub
        End If
    End Sub

    Private Sub TextBoxes_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.Enter
        ' Only txtNotes is wired here, so the context menu acts on the text box whose Tag was
        ' stored in senderTag.
        senderTag = CType(CType(sender, FocusedTextBox.FocusedTextBox).Tag, Integer)
    End Sub

    Private Sub ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem.Click, CutToolStripMenuItem.Click, PasteToolStripMenuItem.Click, SelectAllToolStripMenuItem.Click
        menuTag = CType(CType(sender, ToolStripMenuItem).Tag, Integer)
        Try
            ' Menu item Tags 0 to 3 select cut, copy, paste and select all on the text box that
            ' last had focus.
            Select Case menuTag
                Case 0  'cut
                    ClickedTextBox(senderTag).Cut()
                Case 1  'copy
                    ClickedTextBox(senderTag).Copy()
                Case 2  'paste
                    ClickedTextBox(senderTag).Paste()
                Case 3  'select all
                    ClickedTextBox(senderTag).SelectAll()
            End Select
        Catch ex As Exception
            Call GeneralError(Me.Name & " " & Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub tabSpecs_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        ' Opening the second tab rebuilds the preview from the in-memory data without saving the
        ' grid first.
        If e.Page Is tabAll.TabPages(1) Then
            GetDOCXPath("Sewing Spec", sFileName)
            If File.Exists(sFileName) = True Then Kill(sFileName)
            PrintSewingSpecSheetRTF(sFileName)
            If File.Exists(sFileName) = True Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtSpecSheet.Name, True)
            End If
        End If
    End Sub
End Class
