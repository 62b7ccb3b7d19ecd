' Handlers on the pattern spec sheet form keep two list views, patterns and trims, in step with
' parallel arrays in udtPatternSpecSheet, where PatternCount and TrimCount also serve as the next
' free array index. Adding appends a list row, writes the same values at the count position and
' then resets the count from the list's item count. Deleting removes the list row, shifts the
' later array entries up one place and resyncs the count, and every add or delete clears
' bSavePatterns. Other handlers reload the record, tree and CAD drawing for a newly chosen style,
' send the edit menu commands to the last focused text box, and rebuild the document preview when
' the third tab opens.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars


Partial Public Class frmPatternSpecSheet
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Requires sPieceName to have been set before the click; a non-numeric quantity makes CDbl
    ''' throw before any list row or array entry is written, and the error goes to
    ''' GeneralErrorNoDialog.
    ''' </summary>
    Private Sub btnAddPattern_Click(sender As Object, e As EventArgs) Handles btnAddPattern.Click
        Dim dPatternQty As Double = 0
        Dim sCut As String = ""
        Dim sPatternComments As String = ""
        Dim sFuse As String = ""

        Try
            If sPieceName <> "" Then
                If cboMaterialGroup.Text <> "" Then
                    ' An empty combo leaves udtMaterial.Group and Name as they were, so the row
                    ' takes whatever material was last set; btnAddTrim_Click blanks both, giving
                    ' empty material columns in that case.
                    udtMaterial.Group = cboMaterialGroup.Text
                End If

                If cboFabric.Text <> "" Then
                    udtMaterial.Name = cboFabric.Text
                End If

                If txtPatternQty.Text <> "" Then
                    dPatternQty = CDbl(txtPatternQty.Text)
                End If

                If txtCut.Text <> "" Then
                    sCut = txtCut.Text
                End If

                If txtFuse.Text <> "" Then
                    sFuse = txtFuse.Text
                End If

                If txtPatternComments.Text <> "" Then
                    sPatternComments = txtPatternComments.Text
                End If

                ' The first column is the current row count plus one, e.g. "4" when three rows
                ' exist; rows are not renumbered when one is deleted.
                Dim itmX As New ListViewItem With {
                    .Text = CStr(lvwPatterns.Items.Count + 1)
                }
                itmX.SubItems.Add(sPieceName)
                itmX.SubItems.Add(CStr(dPatternQty))
                itmX.SubItems.Add(udtMaterial.Group)
                itmX.SubItems.Add(udtMaterial.Name)
                itmX.SubItems.Add(sCut)
                itmX.SubItems.Add(sFuse)
                itmX.SubItems.Add(sPatternComments)

                lvwPatterns.Items.Add(itmX).Tag = itmX
                itmX = Nothing

                ' save to structure 
                udtPatternSpecSheet.PieceNames(udtPatternSpecSheet.PatternCount) = sPieceName
                udtPatternSpecSheet.MaterialGroup(udtPatternSpecSheet.PatternCount) = udtMaterial.Group
                udtPatternSpecSheet.MaterialName(udtPatternSpecSheet.PatternCount) = udtMaterial.Name
                udtPatternSpecSheet.PatternQty(udtPatternSpecSheet.PatternCount) = CStr(dPatternQty)
                udtPatternSpecSheet.PatternCut(udtPatternSpecSheet.PatternCount) = sCut
                udtPatternSpecSheet.PatternFuse(udtPatternSpecSheet.PatternCount) = sFuse
                udtPatternSpecSheet.PatternComments(udtPatternSpecSheet.PatternCount) = sPatternComments

                ' The count comes from the list rather than being incremented, so after the third
                ' add it is 3 and the next add writes array index 3.
                udtPatternSpecSheet.PatternCount = lvwPatterns.Items.Count

                ' clear info
                txtPatternQty.Text = ""
                txtCut.Text = ""
                txtFuse.Text = ""
                txtPatternComments.Text = ""

                ' Clearing the piece name means a second click without a new selection shows the
                ' prompt instead of adding a duplicate row.
                sPieceName = ""

                bSavePatterns = False

            Else
                sMsg = "Please select the pattern to add."
                CustomBox(sMsg, 1)
            End If

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub


    Private Sub btnDeletePattern_Click(sender As Object, e As EventArgs) Handles btnDeletePattern.Click

        Try
            ' Despite its name this holds the number of selected rows; only the first selected row
            ' is deleted.
            Dim iSelectedIndex As Integer = lvwPatterns.SelectedItems.Count
            If iSelectedIndex > 0 Then
                sMsg = "Delete selected pattern?"
                ' Only a return of 2 from the confirmation box goes ahead with the delete.
                iResponse = CustomBox(sMsg, 2)
                If iResponse = 2 Then
                    ' The index is read before Remove because the selection is gone afterwards;
                    ' with four rows and index 1 removed, the loop copies 2 to 1 and 3 to 2, and
                    ' the count drops to 3, so the stale copy left at index 3 is ignored.
                    Dim iRemoved As Integer = lvwPatterns.SelectedItems(0).Index
                    lvwPatterns.Items.Remove(lvwPatterns.SelectedItems(0)) ' delete the item
                    ' The structure rows after the deleted one are moved up, then the count is
                    ' resynced to the list.
                    For i As Integer = iRemoved To udtPatternSpecSheet.PatternCount - 2
                        udtPatternSpecSheet.PieceNames(i) = udtPatternSpecSheet.PieceNames(i + 1)
                        udtPatternSpecSheet.MaterialGroup(i) = udtPatternSpecSheet.MaterialGroup(i + 1)
                        udtPatternSpecSheet.MaterialName(i) = udtPatternSpecSheet.MaterialName(i + 1)
                        udtPatternSpecSheet.PatternQty(i) = udtPatternSpecSheet.PatternQty(i + 1)
                        udtPatternSpecSheet.PatternCut(i) = udtPatternSpecSheet.PatternCut(i + 1)
                        udtPatternSpecSheet.PatternFuse(i) = udtPatternSpecSheet.PatternFuse(i + 1)
                        udtPatternSpecSheet.PatternComments(i) = udtPatternSpecSheet.PatternComments(i + 1)
                    Next
                    udtPatternSpecSheet.PatternCount = lvwPatterns.Items.Count

                    bSavePatterns = False
                End If
            Else
                sMsg = "Please select the pattern to delete."
                CustomBox(sMsg, 1)
            End If

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub


    Private Sub btnAddTrim_Click(sender As Object, e As EventArgs) Handles btnAddTrim.Click
        Dim dTrimQty As Double = 0
        Dim sTrimSize As String = ""
        Dim sTrimUnit As String = ""
        Dim sTrimSizeUnit As String = ""
        Dim sTrimComments As String = ""

        ' Unlike the pattern add, errors other than a bad quantity are not caught here.
        If sTrimName <> "" Then
            If txtTrimQty.Text <> "" Then
                ' A non-numeric quantity is reported and the add stops before any row is added.
                Try
                    dTrimQty = CDbl(txtTrimQty.Text)
                Catch ex As Exception
                    sMsg = "Please enter a numeric trim quantity."
                    CustomBox(sMsg, 1)
                    Exit Sub
                End Try
            End If

            If txtTrimSize.Text <> "" Then
                sTrimSize = txtTrimSize.Text
            End If

            If cboUnits.Text <> "" Then
                sTrimUnit = cboUnits.Text
            End If

            If cboSizeUnits.Text <> "" Then
                sTrimSizeUnit = cboSizeUnits.Text
            End If

            If txtTrimComments.Text <> "" Then
                sTrimComments = txtTrimComments.Text
            End If

            Dim itmX As New ListViewItem With {
                .Text = sTrimName
            }
            ' Quantity and unit are joined with one space, e.g. 2.5 and "yd" give "2.5 yd", or
            ' "2.5 " with no unit; the delete handler rebuilds this exact string to find the array
            ' row.
            itmX.SubItems.Add(CStr(dTrimQty) & " " & sTrimUnit)
            itmX.SubItems.Add(sTrimSize & " " & sTrimSizeUnit)
            itmX.SubItems.Add(sTrimComments)

            lvwTrims.Items.Add(itmX).Tag = itmX

            ' save to strucure
            udtPatternSpecSheet.TrimName(udtPatternSpecSheet.TrimCount) = sTrimName
            ' The quantity is stored as the same CStr text shown in the list, which the delete
            ' match relies on.
            udtPatternSpecSheet.TrimQty(udtPatternSpecSheet.TrimCount) = CStr(dTrimQty)
            udtPatternSpecSheet.TrimSize(udtPatternSpecSheet.TrimCount) = sTrimSize
            udtPatternSpecSheet.TrimUnits(udtPatternSpecSheet.TrimCount) = sTrimUnit
            udtPatternSpecSheet.TrimSizeUnits(udtPatternSpecSheet.TrimCount) = sTrimSizeUnit
            udtPatternSpecSheet.TrimComments(udtPatternSpecSheet.TrimCount) = sTrimComments
            udtPatternSpecSheet.TrimCount = lvwTrims.Items.Count

            udtMaterial.Name = ""
            udtMaterial.Code = ""
            udtMaterial.Group = ""

            ' The comments box is not cleared, so its text carries over to the next trim.
            txtTrimQty.Text = ""
            txtTrimSize.Text = ""

            sTrimName = ""

            cboUnits.Text = ""
            cboSizeUnits.Text = ""

            bSavePatterns = False

        Else
            sMsg = "Please select the trim to add."
            CustomBox(sMsg, 1)
        End If
    End Sub

    Private Sub btnDeleteTrim_Click(sender As Object, e As EventArgs) Handles btnDeleteTrim.Click

        Dim iSelectedIndex As Integer = lvwTrims.SelectedItems.Count
        If iSelectedIndex > 0 Then
            sMsg = "Delete selected trim?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                ' The list is sorted by trim name, so the structure row is found by the values the
                ' list row shows, not by its place in the list.
                Dim itmX As ListViewItem = lvwTrims.SelectedItems(0)
                ' If no array row matches, the last entry is dropped: with three trims iRemoved is
                ' 2, the shift loop does not run and the count becomes 2. With identical rows the
                ' first match is taken, which gives the same array contents.
                Dim iRemoved As Integer = udtPatternSpecSheet.TrimCount - 1
                For i As Integer = 0 To udtPatternSpecSheet.TrimCount - 1
                    If udtPatternSpecSheet.TrimName(i) = itmX.Text AndAlso
                        udtPatternSpecSheet.TrimQty(i) & " " & udtPatternSpecSheet.TrimUnits(i) = itmX.SubItems(1).Text AndAlso
                        udtPatternSpecSheet.TrimSize(i) & " " & udtPatternSpecSheet.TrimSizeUnits(i) = itmX.SubItems(2).Text AndAlso
                        udtPatternSpecSheet.TrimComments(i) = itmX.SubItems(3).Text Then
                        iRemoved = i
                        Exit For
                    End If
                Next
                lvwTrims.Items.Remove(itmX) ' delete the item
                For i As Integer = iRemoved To udtPatternSpecSheet.TrimCount - 2
                    udtPatternSpecSheet.TrimName(i) = udtPatternSpecSheet.TrimName(i + 1)
                    udtPatternSpecSheet.TrimQty(i) = udtPatternSpecSheet.TrimQty(i + 1)
                    udtPatternSpecSheet.TrimSize(i) = udtPatternSpecSheet.TrimSize(i + 1)
                    udtPatternSpecSheet.TrimUnits(i) = udtPatternSpecSheet.TrimUnits(i + 1)
                    udtPatternSpecSheet.TrimSizeUnits(i) = udtPatternSpecSheet.TrimSizeUnits(i + 1)
                    udtPatternSpecSheet.TrimComments(i) = udtPatternSpecSheet.TrimComments(i + 1)
                Next
                udtPatternSpecSheet.TrimCount = lvwTrims.Items.Count

                bSavePatterns = False

            End If
        Else
            sMsg = "Please select the trim to delete."
            CustomBox(sMsg, 1)
        End If
    End Sub


    Private Sub chkPatternsPic_CheckedChanged(sender As Object, e As EventArgs) Handles chkPatternsPic.CheckedChanged
        ' While the form is loading, the change is not copied back into the structure.
        If bIsLoading = False Then
            udtPatternSpecSheet.PatternsImage = chkPatternsPic.Checked
        End If
    End Sub

    ''' <summary>
    ''' The chosen style number is placed in udtStyle.StyleNum only while the record, tree and
    ''' drawing load, and then set back to sStyleNum.
    ''' </summary>
    Private Sub cboStyleNums_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStyleNums.SelectedIndexChanged

        If bIsLoading = False Then
            udtStyle.StyleNum = cboStyleNums.Text

            LoadPatternRecord()

            SetPatternTree()

            ' load the CAD file
            udtGlobal.PatternType = 1 ' set the pattern type to pattern block editor
            GetPatternFilePath()
            ' The parts are joined with no separator, so gsFilePath has to end with one for the
            ' file to be found.
            Dim sFile As String = gsFilePath & udtStyle.StyleNum & gsFileExt

            ' The drawing is cleared first so that only the selected style's file shows, then
            ' erased items are purged and the view is zoomed after loading.
            CAD1.ClearDrawing()
            CAD1.RedrawTool()
            CAD1.LoadLAS(sFile)
            CAD1.PurgeErased()
            CAD1.ZoomAllTool()


            ' clear the pattern name
            txtPatternName.Text = ""

            udtStyle.StyleNum = sStyleNum
        End If

    End Sub

#Region "Text Box Code"

    Private Sub TextBoxes_Enter(sender As Object, e As EventArgs) Handles txtNotes.Enter
        ' The focused box's Tag is kept as the index into ClickedTextBox for the menu commands;
        ' only txtNotes is wired to this handler.
        senderTag = CInt(DirectCast(sender, FocusedTextBox.FocusedTextBox).Tag)
    End Sub

    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click, PasteToolStripMenuItem.Click, CutToolStripMenuItem.Click, CopyToolStripMenuItem.Click
        menuTag = CInt(CType(sender, ToolStripMenuItem).Tag)
        Try
            ' Menu Tags 0 to 3 map to Cut, Copy, Paste and Select All; any other Tag does nothing.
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
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Name & " " & sProcName, ex)
        End Try


    End Sub

#End Region

    Private Sub tabSpecs_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        ' Tab index 2 rebuilds the document each time it is selected, so it reflects the current
        ' structure.
        If e.Page Is tabAll.TabPages(2) Then
            Call GetDOCXPath("Pattern Spec", sFileName)

            ' if the same file exists, delete it
            If File.Exists(sFileName) Then
                ' Removing the old file first means the check below passes only if
                ' PrintPatternSpecSheetRTF wrote a new one; otherwise the editor is not reloaded.
                Kill(sFileName)
            End If

            ' print out the pattern spec sheet
            Call PrintPatternSpecSheetRTF(sFileName)

            ' Loading, page style and footer are applied in this order, with the footer taking the
            ' sheet name from udtPatternSpecSheet.Name.
            If File.Exists(sFileName) Then
                ' open the file
                Call RTFLoadDocument(rtfEdit, sFileName)

                ' set the page orientation
                Call SetRTFPageStyle(rtfEdit)

                ' add the footer
                Call RTFAddPaginationFooter(rtfEdit, udtPatternSpecSheet.Name, True)
            End If
        End If

    End Sub

End Class
