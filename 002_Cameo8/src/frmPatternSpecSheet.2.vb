' Drives the pattern specification sheet form for the current style, where pattern pieces, trims,
' up to three photos and notes are collected and turned into a printable document. Load fills
' shared record arrays, the piece tree, a CAD preview and the unit combos, then regenerates the
' document in the rich-text editor. The buttons save the record and rebuild the document, print
' it, hand it to the report form, or dispose the form and open another. bIsLoading keeps the tree
' and combo handlers quiet while controls are being filled. bSavePatterns tracks whether changes
' are unsaved, and Done checks it before leaving.
Imports DevExpress.XtraEditors
Imports System.IO

Partial Public Class frmPatternSpecSheet
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmPatternSpecSheet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Set first so that the node-click and combo-change handlers below, which all test
            ' this flag, ignore events raised while the form fills its controls. It is cleared
            ' only by the last statement of the Try block.
            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            gsFormFlag = Me.Name  'set form flag

            LoadPatternSpecsArrays()

            ' Resolves sImagePath, the folder that stored photo names are joined to further down
            ' and in the photo buttons.
            GetReportsFilePath("Pattern Spec", udtFilePaths.ReportCurrPath, sImagePath)

            udtPatternSpecSheet.Name = udtStyle.StyleNum

            LoadPatternRecord()
            SetPatternTree()

            ' ReDim without Preserve gives each array 41 empty slots (indexes 0 to 40). This runs
            ' after LoadPatternRecord and before LoadPatternSpecSheetRecord, so the stored sheet
            ' is read into fresh arrays.
            ReDim udtPatternSpecSheet.PieceNames(40)
            ReDim udtPatternSpecSheet.MaterialGroup(40)
            ReDim udtPatternSpecSheet.MaterialName(40)
            ReDim udtPatternSpecSheet.PatternQty(40)
            ReDim udtPatternSpecSheet.PatternCut(40)
            ReDim udtPatternSpecSheet.PatternFuse(40)
            ReDim udtPatternSpecSheet.PatternComments(40)
            ReDim udtPatternSpecSheet.TrimName(40)
            ReDim udtPatternSpecSheet.TrimQty(40)
            ReDim udtPatternSpecSheet.TrimSize(40)
            ReDim udtPatternSpecSheet.TrimUnits(40)
            ReDim udtPatternSpecSheet.TrimSizeUnits(40)
            ReDim udtPatternSpecSheet.TrimComments(40)

            udtGlobal.PatternType = 1

            GetPatternFilePath()
            ' The CAD drawing file is built from the pattern folder, the style number and the
            ' extension set by GetPatternFilePath.
            Dim filepath As String = gsFilePath & udtStyle.StyleNum & gsFileExt

            ' The CAD control is put into non-interactive preview mode and cleared before the
            ' style's drawing is loaded. Erased entities are then purged and the view is zoomed to
            ' fit the whole drawing.
            With CAD1
                .SetAutoFocus(False)
                .ShowScrollBars(False)
                .SetConstructionPoint(False)
                .InterceptCommand(True)
                .SetPreviewMode(True)
                .ClearDrawing()
                .RedrawTool()
                .LoadLAS(filepath)
                .PurgeErased()
                .ZoomAllTool()

            End With

            LoadPatternSpecsMaterialGroupsCombo()
            LoadPatternSpecsTrimsListBox()

            LoadUnitsCombos()

            ' Only a sheet being edited has a stored record to read. A new sheet keeps the empty
            ' arrays and blank text boxes.
            If udtPatternSpecSheet.EditFlag = True Then
                LoadPatternSpecSheetRecord()

                ' Rows are added in array order, so list position matches array index.
                ' PatternCount and TrimCount come from the loaded record.
                For i As Integer = 0 To udtPatternSpecSheet.PatternCount - 1
                    LoadPatternsListView(i)
                Next

                For i As Integer = 0 To udtPatternSpecSheet.TrimCount - 1
                    LoadTrimsListView(i)
                Next


                ' A photo is shown only when a name is stored and the file is still in the image
                ' folder. A missing file is skipped quietly and leaves the picture box empty.
                If udtPatternSpecSheet.Image1 <> "" Then
                    If File.Exists(sImagePath & udtPatternSpecSheet.Image1) Then
                        picPhoto1.Load(System.IO.Path.GetFullPath(sImagePath & udtPatternSpecSheet.Image1))
                        picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    End If
                End If

                If udtPatternSpecSheet.Image2 <> "" Then
                    If File.Exists(sImagePath & udtPatternSpecSheet.Image2) Then
                        picPhoto2.Load(System.IO.Path.GetFullPath(sImagePath & udtPatternSpecSheet.Image2))
                        picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    End If
                End If

                If udtPatternSpecSheet.Image3 <> "" Then
                    If File.Exists(sImagePath & udtPatternSpecSheet.Image3) Then
                        picPhoto3.Load(System.IO.Path.GetFullPath(sImagePath & udtPatternSpecSheet.Image3))
                        picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
                    End If
                End If

                If udtPatternSpecSheet.DateCreated <> "" Then txtDateCreated.Text = udtPatternSpecSheet.DateCreated

                If udtPatternSpecSheet.Comments <> "" Then txtNotes.Text = udtPatternSpecSheet.Comments
            End If

            ' Runs for new sheets and for stored sheets with a blank date, so the field always
            ' ends up with a value, today's date formatted by GetDate.
            If txtDateCreated.Text = "" Then txtDateCreated.Text = GetDate(Today.Date.ToString)

            lblStyleNum.Caption = "Style Number: " & udtStyle.StyleNum
            lblGarmentType.Caption = ("Garment Type: " & udtStyle.sGarmentType)

            ' Without a pattern sheet on the style, the pattern-picture checkbox is disabled and
            ' PatternsImage is left unchanged.
            If udtStyle.PatternSheet = True Then
                udtPatternSpecSheet.PatternsImage = True
            Else
                chkPatternsPic.Enabled = False
            End If

            'get style numbers combo
            sStyleNum = udtStyle.StyleNum

            ' The style number is held in sStyleNum before the combo is filled and written back
            ' afterwards, so the combo shows the current style.
            LoadStylesComboBox()

            cboStyleNums.Text = sStyleNum

            ' filepath is reused here: GetDOCXPath fills it with the spec-sheet document path, and
            ' the lines below treat it as that path. Any old copy is deleted so that a document
            ' found afterwards must come from PrintPatternSpecSheetRTF.
            GetDOCXPath("Pattern Spec", filepath)    'check for existing file and delete
            If File.Exists(filepath) Then Kill(filepath)

            'print the spec sheet
            PrintPatternSpecSheetRTF(filepath)

            If File.Exists(filepath) Then
                ' The editor is loaded only if generation produced a file. The page style and the
                ' footer with page count are then applied to the loaded copy.
                RTFLoadDocument(rtfEdit, filepath)
                SetRTFPageStyle(rtfEdit)
                'add footer with page count
                RTFAddPaginationFooter(rtfEdit, udtPatternSpecSheet.Name, True)
            End If

            ' In release mode the generated document can be viewed but not edited.
            rtfEdit.ReadOnly = gbReleaseMode

            ' Marks the freshly loaded sheet as having no unsaved changes. The photo buttons later
            ' clear this flag, and Done checks it.
            bSavePatterns = True

            bIsLoading = False

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Fills both unit combos with the same list for the measuring system in udtGlobal.iUnits: 0
    ''' for US, 1 for metric. Any other value leaves both combos empty. Items are appended without
    ''' clearing, so a second call would list every unit twice.
    ''' </summary>
    Private Sub LoadUnitsCombos()
        Select Case udtGlobal.iUnits
            ' US and metric lists line up entry for entry, for example Yds with M and Sq Ins with
            ' Sq Mm, and end with weight units: Oz and Lbs, or Grm and Kg.
            Case Is = 0                     'US
                cboUnits.Properties.Items.Add("Yds")
                cboUnits.Properties.Items.Add("Ft")
                cboUnits.Properties.Items.Add("Ins")
                cboUnits.Properties.Items.Add("Sq Yds")
                cboUnits.Properties.Items.Add("Sq Ft")
                cboUnits.Properties.Items.Add("Sq Ins")
                cboUnits.Properties.Items.Add("Cu Yds")
                cboUnits.Properties.Items.Add("Cu Ft")
                cboUnits.Properties.Items.Add("Cu Ins")
                cboUnits.Properties.Items.Add("Pc")
                cboUnits.Properties.Items.Add("Doz")
                cboUnits.Properties.Items.Add("Grs")
                cboUnits.Properties.Items.Add("Oz")
                cboUnits.Properties.Items.Add("Lbs")
            Case Is = 1                     'Metric
                cboUnits.Properties.Items.Add("M")
                cboUnits.Properties.Items.Add("Cm")
                cboUnits.Properties.Items.Add("Mm")
                cboUnits.Properties.Items.Add("Sq M")
                cboUnits.Properties.Items.Add("Sq Cm")
                cboUnits.Properties.Items.Add("Sq Mm")
                cboUnits.Properties.Items.Add("Cu M")
                cboUnits.Properties.Items.Add("Cu Cm")
                cboUnits.Properties.Items.Add("Cu Mm")
                cboUnits.Properties.Items.Add("Pc")
                cboUnits.Properties.Items.Add("Doz")
                cboUnits.Properties.Items.Add("Grs")
                cboUnits.Properties.Items.Add("Grm")
                cboUnits.Properties.Items.Add("Kg")
        End Select

        Select Case udtGlobal.iUnits
            Case Is = 0                     'US
                cboSizeUnits.Properties.Items.Add("Yds")
                cboSizeUnits.Properties.Items.Add("Ft")
                cboSizeUnits.Properties.Items.Add("Ins")
                cboSizeUnits.Properties.Items.Add("Sq Yds")
                cboSizeUnits.Properties.Items.Add("Sq Ft")
                cboSizeUnits.Properties.Items.Add("Sq Ins")
                cboSizeUnits.Properties.Items.Add("Cu Yds")
                cboSizeUnits.Properties.Items.Add("Cu Ft")
                cboSizeUnits.Properties.Items.Add("Cu Ins")
                cboSizeUnits.Properties.Items.Add("Pc")
                cboSizeUnits.Properties.Items.Add("Doz")
                cboSizeUnits.Properties.Items.Add("Grs")
                cboSizeUnits.Properties.Items.Add("Oz")
                cboSizeUnits.Properties.Items.Add("Lbs")
            Case Is = 1                     'Metric
                cboSizeUnits.Properties.Items.Add("M")
                cboSizeUnits.Properties.Items.Add("Cm")
                cboSizeUnits.Properties.Items.Add("Mm")
                cboSizeUnits.Properties.Items.Add("Sq M")
                cboSizeUnits.Properties.Items.Add("Sq Cm")
                cboSizeUnits.Properties.Items.Add("Sq Mm")
                cboSizeUnits.Properties.Items.Add("Cu M")
                cboSizeUnits.Properties.Items.Add("Cu Cm")
                cboSizeUnits.Properties.Items.Add("Cu Mm")
                cboSizeUnits.Properties.Items.Add("Pc")
                cboSizeUnits.Properties.Items.Add("Doz")
                cboSizeUnits.Properties.Items.Add("Grs")
                cboSizeUnits.Properties.Items.Add("Grm")
                cboSizeUnits.Properties.Items.Add("Kg")
        End Select

    End Sub
    ''' <summary>
    ''' Adds one pattern row from index i of the shared sheet arrays. i must be within 0 to 40
    ''' because of the ReDim in Load; an error is passed to GeneralError and no row is added.
    ''' </summary>
    Private Sub LoadPatternsListView(ByVal i As Integer)

        Try
            Dim item As New ListViewItem
            ' The row number comes from the list's current size, not from i. The first row added
            ' to an empty list is numbered 1 whatever index it came from.
            item.Text = (lvwPatterns.Items.Count + 1)   'item number
            ' Column order: piece name, quantity, material group, material name, cut, fuse,
            ' comments. It does not follow the order of the arrays in the record.
            item.SubItems.Add(udtPatternSpecSheet.PieceNames(i))
            item.SubItems.Add(udtPatternSpecSheet.PatternQty(i))
            item.SubItems.Add(udtPatternSpecSheet.MaterialGroup(i))
            item.SubItems.Add(udtPatternSpecSheet.MaterialName(i))
            item.SubItems.Add(udtPatternSpecSheet.PatternCut(i))
            item.SubItems.Add(udtPatternSpecSheet.PatternFuse(i))
            item.SubItems.Add(udtPatternSpecSheet.PatternComments(i))
            ' The item's Tag points back to the item itself.
            lvwPatterns.Items.Add(item).Tag = item
            item = Nothing
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Adds one trim row from index i. Quantity and size are joined to their units with a space, so
    ''' a quantity of 3 with units Yds shows as "3 Yds".
    ''' </summary>
    Private Sub LoadTrimsListView(ByVal i As Integer)

        Try
            Dim item As New ListViewItem
            item.Text = udtPatternSpecSheet.TrimName(i)
            item.SubItems.Add(udtPatternSpecSheet.TrimQty(i) & " " & udtPatternSpecSheet.TrimUnits(i))
            item.SubItems.Add(udtPatternSpecSheet.TrimSize(i) & " " & udtPatternSpecSheet.TrimSizeUnits(i))
            item.SubItems.Add(udtPatternSpecSheet.TrimComments(i))
            lvwTrims.Items.Add(item).Tag = item
            item = Nothing
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the piece tree from udtPatterns, with one root node per piece. The node shows the
    ''' name in upper case, while Tag keeps the name as stored for the click handler.
    ''' </summary>
    Private Sub SetPatternTree()
        Dim imageindex As Integer

        tvPatterns.Nodes.Clear()

        For i As Integer = 0 To udtPatterns.NumPieces - 1
            If i > 9 Then
                ' Image indexes wrap every ten pieces, so piece 12 shows image 2 and piece 23
                ' shows image 3.
                imageindex = i Mod 10
            Else
                imageindex = i
            End If

            ' RootNode is reassigned on each pass, so after the loop it refers to the last piece
            ' added.
            RootNode = tvPatterns.Nodes.Add(udtPatterns.PieceNames(i).ToUpper)
            RootNode.Tag = udtPatterns.PieceNames(i)
            RootNode.ImageIndex = imageindex
            RootNode.SelectedImageIndex = imageindex
        Next

        ' With zero pieces no node is selected, expanded or scrolled to.
        If tvPatterns.Nodes.Count > 0 Then
            ' The first piece is selected, but the expand and scroll calls act on RootNode, which
            ' is the last piece.
            tvPatterns.SelectedNode = tvPatterns.Nodes(0)

            RootNode.ExpandAll()
            RootNode.EnsureVisible()
        End If
    End Sub
    ''' <summary>
    ''' Shared by all three Open buttons. Each button's Tag holds its photo slot number, 1 to 3,
    ''' which picks the picture box and the record field.
    ''' </summary>
    Private Sub btnOpenPhoto_Click(sender As Object, e As EventArgs) Handles btnOpen1.Click, btnOpen2.Click, btnOpen3.Click
        Dim i As Integer = CType(CType(sender, SimpleButton).Tag, Integer)

        GetReportsFilePath("Pattern Spec", udtFilePaths.ReportCurrPath, sImagePath)
        Dim folder As String = sImagePath
        Try
            CD1.DefaultExt = ".png"
            CD1.Filter = "PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = ""
            If CD1.ShowDialog = Windows.Forms.DialogResult.OK Then
                picPhoto(i).Image = Nothing
                Dim filepath As String = CD1.FileName        'get photo
                If filepath <> "" Then
                    Dim fileext As String = GetFileExtension(filepath)
                    ' The stored name is always style number, "_photo", slot and the picked file's
                    ' extension. For style A100, slot 2 and a returned extension of ".jpg", the
                    ' name is "A100_photo2.jpg". Reopening a slot therefore reuses the same name.
                    Dim filename As String = udtStyle.StyleNum & "_photo" & i & fileext
                    Select Case i
                        Case 1
                            udtPatternSpecSheet.Image1 = filename
                        Case 2
                            udtPatternSpecSheet.Image2 = filename
                        Case 3
                            udtPatternSpecSheet.Image3 = filename
                    End Select
                    ' Receives the image folder, the new name and the source path. The record
                    ' field is already set before this call.
                    OpenPhoto(i, folder, filename, filepath)
                End If
            End If

            ' Cleared even when the dialog is cancelled, so Done will still ask to save.
            bSavePatterns = False
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub


    ''' <summary>
    ''' Same Tag-to-slot scheme as the Open buttons. A CustomBox response of 2 is taken as
    ''' confirmation.
    ''' </summary>
    Private Sub btnClearPhoto_Click(sender As Object, e As EventArgs) Handles btnClear1.Click, btnClear2.Click, btnClear3.Click
        Dim i As Integer = CType(CType(sender, SimpleButton).Tag, Integer)
        Try
            sMsg = "This command cannot be undone. Clear the image?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                GetReportsFilePath("Pattern Spec", udtFilePaths.ReportCurrPath, sImagePath)
                Select Case i
                    Case Is = 1
                        picPhoto(1).Image = Nothing
                        ' The file is deleted only if it exists and FileInUse reports it free. The
                        ' stored name is blanked in every confirmed case, even when the file stays
                        ' on disk.
                        If File.Exists(sImagePath & udtPatternSpecSheet.Image1) And FileInUse(sImagePath & udtPatternSpecSheet.Image1) = False Then
                            Call Kill(sImagePath & udtPatternSpecSheet.Image1)
                        End If
                        udtPatternSpecSheet.Image1 = ""
                    Case Is = 2
                        picPhoto(2).Image = Nothing
                        If File.Exists(sImagePath & udtPatternSpecSheet.Image2) And FileInUse(sImagePath & udtPatternSpecSheet.Image2) = False Then
                            Call Kill(sImagePath & udtPatternSpecSheet.Image2)
                        End If
                        udtPatternSpecSheet.Image2 = ""
                    Case Is = 3
                        picPhoto(3).Image = Nothing
                        If File.Exists(sImagePath & udtPatternSpecSheet.Image3) And FileInUse(sImagePath & udtPatternSpecSheet.Image3) = False Then
                            Call Kill(sImagePath & udtPatternSpecSheet.Image3)
                        End If
                        udtPatternSpecSheet.Image3 = ""
                End Select
            End If
            ' Set after the prompt whatever the answer, so a declined clear also counts as
            ' unsaved.
            bSavePatterns = False
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' When there are unsaved changes, it offers to save. CheckForPatternSpecTableName picks
    ''' between inserting a new record and updating the existing one, as btnSave does. Notes and
    ''' date are not copied from the text boxes here.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        If bSavePatterns = False Then
            sMsg = "Pattern specification sheet has not been saved.  Save pattern specification sheet?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                If CheckForPatternSpecTableName() = False Then
                    SavePatternSpecSheetRecord()
                Else
                    UpdatePatternSpecSheetRecord()
                End If
            End If
        End If

        ' The form is disposed before the flag is set, and ShowForm uses the flag to open the
        ' welcome form.
        Me.Dispose()
        gsFormFlag = "frmWelcome"  'called to fill listview
        ShowForm()

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        'print the spec sheet
        Try
            ' Landscape mode is set before the document is generated. It stays set after this
            ' handler returns.
            gbLandscapeMode = True

            ' Deletes and rebuilds the document from the current record before printing. Unsaved
            ' edits held in the shared record are included, but edits typed into the editor are
            ' lost.
            GetDOCXPath("Pattern Spec", sFileName)
            If File.Exists(sFileName) Then Kill(sFileName)

            PrintPatternSpecSheetRTF(sFileName)

            If File.Exists(sFileName) Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                'add footer with page count
                RTFAddPaginationFooter(rtfEdit, udtPatternSpecSheet.Name, True)
                PrintRTFDocument(True, ctrlPrintLink)
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub
    ''' <summary>
    ''' The local sImagePath hides the form-level field inside this handler. The path resolved here
    ''' does not change the folder used for photos.
    ''' </summary>
    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btrnReport.ItemClick
        Dim sImagePath As String = ""
        Try
            ' Only retail mode builds a document, and it requires a saved sheet first. Other modes
            ' go straight to the report form without building one.
            If gbRetailMode = True Then
                If bSavePatterns = False Then
                    sMsg = "Please save the specification sheet and then choose Report."
                    Call CustomBox(sMsg, 1)
                    Exit Sub
                End If

                gbLandscapeMode = True
                GetReportsFilePath("Pattern Spec", udtFilePaths.ReportCurrPath, sImagePath)
                ' Unlike Print and Save, the file goes in the report folder under the sheet name
                ' with a .DOCX extension. Load and save paths are handed to the report form
                ' through globals.
                sFileName = udtFilePaths.ReportCurrPath & udtPatternSpecSheet.Name & ".DOCX"
                If File.Exists(sFileName) Then Kill(sFileName)
                PrintPatternSpecSheetRTF(sFileName)
                gsReportName = udtPatternSpecSheet.Name
                gsReportDocLoad = sFileName
                gsReportDocSave = udtFilePaths.ReportCurrPath & udtPatternSpecSheet.Name
            End If

            ' Records this form as the caller before it is disposed and the report form is shown.
            gsPrevFormLoadedFlag = Me.Name

            Me.Dispose()
            gsFormFlag = "frmReport"
            ShowForm()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' Copies notes and date into the shared record, then inserts or updates it. The style is
    ''' flagged as having a spec sheet, and the document is regenerated.
    ''' </summary>
    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        Try
            'save patterns
            udtPatternSpecSheet.Comments = txtNotes.Text

            udtPatternSpecSheet.DateCreated = txtDateCreated.Text.ToString

            If CheckForPatternSpecTableName() = False Then
                SavePatternSpecSheetRecord()
            Else
                UpdatePatternSpecSheetRecord()
            End If

            sMsg = "The pattern specification sheet has been saved."
            TimedDialog(sMsg, 2000)

            ' EditFlag makes the next Load read this record back. UpdateStyleRecord persists the
            ' style's new PatternSpecSheet flag.
            udtPatternSpecSheet.EditFlag = True
            udtStyle.PatternSpecSheet = True
            UpdateStyleRecord()

            GetReportsFilePath("Pattern Spec", udtFilePaths.ReportCurrPath, sImagePath)
            GetDOCXPath("Pattern Spec", sFileName)

            If File.Exists(sFileName) Then Kill(sFileName)

            'save spec file as RTF
            PrintPatternSpecSheetRTF(sFileName)

            If File.Exists(sFileName) Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                'add footer with page count
                RTFAddPaginationFooter(rtfEdit, udtPatternSpecSheet.Name, True)
                ' The footer is added in the editor, so the copy written to the report folder as
                ' Word OpenXml has pagination. The file from PrintPatternSpecSheetRTF does not.
                rtfEdit.SaveDocument(udtFilePaths.ReportCurrPath & udtPatternSpecSheet.Name & ".docx", DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            ' Reached only when no step above threw. After an error the sheet stays flagged as
            ' unsaved.
            bSavePatterns = True

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Leaves without a save check, unlike Done, and reopens the spec setup form inside the main
    ''' MDI window.
    ''' </summary>
    Private Sub btnBack_ItemClick(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        Me.Dispose()
        frmSpecSetup.MdiParent = frmMain
        frmSpecSetup.Show()

    End Sub

    Private Sub tvPatterns_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvPatterns.NodeMouseClick
        If bIsLoading = False Then
            sPieceName = "'"
            ' The node's Tag holds the piece name as stored, not the upper-case text shown in the
            ' tree.
            sPieceName = e.Node.Tag.ToString()
            txtPatternName.Text = sPieceName
        End If
    End Sub

    Private Sub tvTrims_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvTrims.NodeMouseClick

        If bIsLoading = False Then
            sTrimName = ""
            ' The trim name becomes the material name to look up. The units combo changes only
            ' when the loaded record has units, otherwise it keeps the previous choice.
            sTrimName = e.Node.Tag.ToString()
            udtMaterial.Name = sTrimName

            If udtMaterial.Name <> "" Then LoadMaterialRecord()
            If udtMaterial.Units <> "" Then cboUnits.Text = udtMaterial.Units

        End If
    End Sub

    Private Sub cboMaterialGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMaterialGroup.SelectedIndexChanged
        If bIsLoading = False Then
            Dim sMaterialGroup As String = cboMaterialGroup.Text
            ' The fabric combo is emptied and its text cleared before the new group's fabrics are
            ' loaded, so no choice from the old group remains.
            cboSpecFabrics.Properties.Items.Clear()
            cboSpecFabrics.Text = ""
            LoadPatternSpecsFabricsCombo(sMaterialGroup)
        End If
    End Sub
    Private Sub cboFabric_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFabric.SelectedIndexChanged
        If bIsLoading = False Then
            udtMaterial.Name = ""
            ' An empty selection skips the lookup and leaves udtMaterial's other fields as they
            ' were.
            udtMaterial.Name = cboFabric.Text

            If udtMaterial.Name <> "" Then LoadMaterialRecord()
        End If
    End Sub
End Class
