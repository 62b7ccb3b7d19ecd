Imports DevExpress.XtraRichEdit
Imports System.IO


Public Class frmSaveReport
    Dim sMsg As String
    Dim iResponse As Integer
    Dim sFileName As String
    Dim iFileListClickedFlag As Integer
    Dim bIsLoading As Boolean = True
    Dim iFileType As Integer
    Dim sPrevReportName As String

    Private Sub frmSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            sPrevReportName = gsReportName

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadSaveReportControlArrays()
            LoadReportFilesTreeView()

        Catch ex As Exception
            'Get the current method name then call the error routine.
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(Me.Name & " " & sMethodName, ex)
        Finally
            ' Cleared in Finally so the flag drops even when loading throws.
            bIsLoading = False
        End Try
    End Sub
    Private Sub folderTree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvReports.AfterSelect
        Dim sParentNodeTag As String = ""

        Try
            'Get the parent node of the selected node.
            If IsNothing(e.Node.Parent) = False Then
                ' A root node has no parent, so the parent tag stays "" for top-level folders.
                sParentNodeTag = e.Node.Parent.Tag.ToString
            End If

            ' Every node must carry a Tag, or ToString throws and the error is only logged.
            Dim sNodeTag As String = Me.tvReports.SelectedNode.Tag.ToString
            Dim sNodeText As String = Me.tvReports.SelectedNode.Text.ToString
            'Get the current path.  If the path is not found as a sub directory then
            'look in the common directory.
            Call GetReportCurrentFilePath(0, sParentNodeTag, sNodeTag, sNodeText)

            ' Files are listed only when a current path was resolved for the node.
            If IsNothing(udtFilePaths.ReportCurrPath) = False Then
                getFiles()
            End If

            Exit Sub

        Catch ex As Exception
            'Get the current method name then call the error routine.
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(Me.Name & " " & sMethodName, ex)
        End Try
    End Sub
    '******************************************************************************
    'FileListView1_Click
    '
    'Purpose:  Get the file selected.
    '******************************************************************************
    Private Sub lvwFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwFiles.Click
        Try
            If lvwFiles.SelectedItems.Count = 1 Then
                'Push the file name into the file name text box.

                sFileName = udtFilePaths.ReportCurrPath & lvwFiles.SelectedItems(0).Text
                txtName.Text = lvwFiles.SelectedItems(0).Text
                ' The report name changes as soon as a file is clicked; cancel restores the
                ' previous name.
                gsReportName = GetFileNameWithoutExtension(lvwFiles.SelectedItems(0).Text)

            End If


        Catch ex As Exception
            'Get the current method name then call the error routine.
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(Me.Name & " " & sMethodName, ex)
        End Try
    End Sub
    '******************************************************************************
    'getFiles
    '
    'Purpose:  Find all of the files in the file list view box and display the names
    '          and the last date modified.
    '******************************************************************************
    Private Sub getFiles()
        Try
            'Get all of the files in the selected folder
            Dim sFilesArray As String()
            ' Files are read before the list is cleared, so if the folder can't be read the
            ' previous listing stays on screen.
            sFilesArray = Directory.GetFiles(udtFilePaths.ReportCurrPath)

            lvwFiles.Items.Clear()

            For Each sCurrFile As String In sFilesArray
                Dim item As New ListViewItem
                Dim fi As New IO.FileInfo(sCurrFile)
                Dim name As String = fi.Name
                ' Only Word files are listed, so the PDF saved beside each report is hidden. The
                ' check ignores case.
                If name.ToLower.EndsWith("docx") Then
                    ' Only the date is shown; the time of day is dropped.
                    Dim modif As String = fi.LastWriteTime.Date.ToShortDateString
                    item.Text = name
                    item.SubItems.Add(modif)
                    ' The Tag holds the full path; the visible text is the bare file name.
                    lvwFiles.Items.Add(item).Tag = sCurrFile
                    item = Nothing
                End If
            Next
        Catch ex As Exception
            'Get the current method name then call the error routine.
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(Me.Name & " " & sMethodName, ex)
        End Try
    End Sub
    '******************************************************************************
    'ListView_ColumnClick
    '
    'Purpose:  Sort the list view controls by column.
    '******************************************************************************
    Private lvwSorter As modSort.ListViewItemSorterClass

    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwFiles.ColumnClick
        If lvwSorter Is Nothing Then
            lvwSorter = New modSort.ListViewItemSorterClass

            'this would be the correct place to set sort type parameters you don't 
            'want to set each time you click on column header
        End If
        lvwSorter.CultureInfoName = "iv"

        lvwSorter.Column = e.Column
        lvwSorter.ColumnType = lvwSorter.DetectColumnType(Me.lvwFiles, e.Column)
        lvwSorter.CompareMethod = Microsoft.VisualBasic.CompareMethod.Binary
        lvwSorter.CompareFromLeftToDiff = False
        ' Each header click flips the order, so clicking the same column again reverses it.
        lvwSorter.InvertSortOrder()

        ' Assigning ListViewItemSorter sorts the list at once, so only later clicks need an
        ' explicit Sort().
        If lvwFiles.ListViewItemSorter Is Nothing Then
            lvwFiles.ListViewItemSorter = lvwSorter
        Else
            lvwFiles.Sort()
        End If
    End Sub
    '******************************************************************************
    'btnSave_Click
    '
    'Purpose:  Save the entered data.  If required data was not found alert the 
    '          user.
    '******************************************************************************
    Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            'Make sure we are are working in retail mode.
            ' If this is the demo copy, don't allow the save to happen.
            If gbRetailMode = False Then
                sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                CustomBox(sMsg, 1)
                Exit Sub    'Tell the routine to exit.
            End If

            'See if a file name was entered.
            If txtName.Text = "" Then
                sMsg = "Please enter file name."

                CustomBox(sMsg, 1)
                Exit Sub    'Tell the routine to exit.
            Else
                sFileName = txtName.Text
                ' The extension is dropped because ".docx" and ".pdf" are added below.
                sFileName = GetFileNameWithoutExtension(sFileName)
                sFileName = modUtilities.ReplaceSpace(sFileName, "_")
                sFileName = modUtilities.ReplaceApostrophe(sFileName, "_")

                ' Reset so a new name, which skips the prompt, goes straight to saving.
                iResponse = 0
                'Check for duplicate file name.
                If File.Exists(udtFilePaths.ReportCurrPath & sFileName & ".docx") Then
                    sMsg = "A report with this name already exists.  Overwrite the existing file?"

                    iResponse = CustomBox(sMsg, 2)
                End If

                ' A response of 1 stops the save; any other value, including the 0 set above,
                ' saves.
                If iResponse = 1 Then
                    Exit Sub    'Leave and let the user edit
                Else
                    'Save the file first as WORD then as PDF
                    rtfEdit.SaveDocument(udtFilePaths.ReportCurrPath & sFileName & ".docx", DocumentFormat.OpenXml)
                    'Save the file as a PDF
                    rtfEdit.ExportToPdf(udtFilePaths.ReportCurrPath & sFileName & ".pdf")

                    ' These values are set only after both the Word save and the PDF export
                    ' succeed.
                    gsReportName = sFileName
                    'Set the new file name as the current file.
                    gsReportDocLoad = udtFilePaths.ReportCurrPath & sFileName & ".docx"

                    'Set the file save name and path to be the same as the file load.
                    gsReportDocSave = udtFilePaths.ReportCurrPath & sFileName & ".docx"

                    ' Remembered so the next save can start in this folder.
                    udtFilePaths.LastReportSavePath = udtFilePaths.ReportCurrPath
                    Me.Dispose()    'Exit the save dialog
                End If
            End If

        Catch ex As Exception
            'Get the current method name then call the error routine.
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(Me.Name & " " & sMethodName, ex)
        End Try
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        Me.Dispose()    'Cancel and exit
        ' Still runs after Dispose, so the save path is always cleared on cancel.
        gsReportDocSave = ""    'Clear out this flag in case something got set.
        gsReportName = sPrevReportName

    End Sub
    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
End Class
