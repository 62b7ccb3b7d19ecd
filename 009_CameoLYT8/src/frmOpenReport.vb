' Lets the user browse report folders in a tree, list the .docx files in the selected folder, and
' then open, delete or sort them. Picking a tree node sets the shared udtFilePaths.ReportCurrPath
' through GetReportCurrentFilePath, and getFiles then fills the list from that path. Clicking a
' list row records the file to delete, and Open hands the chosen path back through the global
' gsReportDocLoad before disposing the form. Cancel clears gsReportDocLoad.
Imports System.IO
Imports System.IO.File
Imports DevExpress.XtraEditors
Imports Microsoft.VisualBasic.FileIO

Public Class frmOpenReport
    Dim sMsg As String
    Dim iResponse As Integer
    Dim sFileName As String
    Dim bIsLoading As Boolean = True
    Dim sDeleteFileName As String

    ''' <summary>
    ''' The skin is applied before the control arrays and tree are built, so any error in these
    ''' steps is reported with the form and procedure name.
    ''' </summary>
    Private Sub frmOpen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadOpenReportControlArrays()
            LoadReportFilesTreeView()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Name & " " & sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    'AFTER NODE SELECT -> GET SUBDIRECTORY FILES
    Private Sub folderTree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvReports.AfterSelect
        ' Root nodes have no parent, so for them the screen number stays an empty string.
        Dim sScreenNo As String = ""
        Try
            'SCREEN NO
            If e.Node.Parent IsNot Nothing Then
                sScreenNo = e.Node.Parent.Tag.ToString
            End If

            'SUBDIR NAME
            Dim sSubFileNo As String = tvReports.SelectedNode.Tag.ToString, sSubName As String
            sSubName = tvReports.SelectedNode.Text.ToString

            GetReportCurrentFilePath(0, sScreenNo, sSubFileNo, sSubName)

            'RELOAD SUBDIR FILES TO SCREEN
            If udtFilePaths.ReportCurrPath IsNot Nothing Then
                getFiles()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(Name & " " & sProcName, ex)
        End Try
    End Sub

    Private Sub lvwFiles_Click(sender As Object, e As EventArgs) Handles lvwFiles.Click
        Try
            ' Only a single selection is recorded, and sDeleteFileName is what the Delete button
            ' acts on. ReportCurrPath is joined to the item text directly, so it must already end
            ' with a folder separator.
            If lvwFiles.SelectedItems.Count = 1 Then
                sFileName = udtFilePaths.ReportCurrPath & lvwFiles.SelectedItems(0).Text
                gsReportName = GetFileNameWithoutExtension(lvwFiles.SelectedItems(0).Text)
                sDeleteFileName = sFileName
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(Name & " " & sProcName, ex)
        End Try
    End Sub

#Region " File Procedures "

    ''' <summary>
    ''' Clears and rebuilds the list from the current folder, with one row per file showing its name
    ''' and its last-write date.
    ''' </summary>
    Private Sub getFiles()
        Try
            Dim sDir As String = udtFilePaths.ReportCurrPath, sFile As String
            Dim files = Directory.GetFiles(sDir)
            lvwFiles.Items.Clear()

            For Each sFile In files
                Dim fileView As New ListViewItem
                Dim oFile = New FileInfo(sFile)

                Dim fName = oFile.Name
                ' The match ignores case and checks only the ending, so both "a.DOCX" and "x.docx"
                ' are listed, while "a.doc" is skipped.
                If oFile.Name.ToLower.EndsWith("docx") Then
                    Dim fModif = oFile.LastWriteTime.Date.ToShortDateString

                    'DETAIL VIEW
                    fileView.Text = fName
                    fileView.SubItems.Add(fModif)
                    ' The full path is kept in the row's Tag, while the visible text holds only
                    ' the file name.
                    lvwFiles.Items.Add(fileView).Tag = sFile
                    fileView = Nothing
                End If
            Next

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(Name & " " & sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' One sorter is reused for every column click, so its sort direction carries over between
    ''' clicks.
    ''' </summary>
    Dim lvwColumnItemSorter As modSort.ListViewItemSorterClass
    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvwFiles.ColumnClick
        If lvwColumnItemSorter Is Nothing Then
            lvwColumnItemSorter = New modSort.ListViewItemSorterClass() ' Create a new sorting object
        End If

        ' Globalization.
        lvwColumnItemSorter.CultureInfoName = "iv"

        lvwColumnItemSorter.Column = e.Column
        lvwColumnItemSorter.ColumnType = lvwColumnItemSorter.DetectColumnType(lvwFiles, e.Column)
        lvwColumnItemSorter.CompareMethod = CompareMethod.Binary
        lvwColumnItemSorter.CompareFromLeftToDiff = False
        ' Each click flips the order, so clicking the same column twice switches between ascending
        ' and descending.
        lvwColumnItemSorter.InvertSortOrder()

        ' Assigning ListViewItemSorter makes the list sort right away. Once a sorter is set, later
        ' clicks must call Sort explicitly.
        If lvwFiles.ListViewItemSorter Is Nothing Then
            lvwFiles.ListViewItemSorter = lvwColumnItemSorter ' Sort the items.
        Else
            lvwFiles.Sort()
        End If
    End Sub

#End Region

    'LOAD CURRENT FOLDER
    Private Sub btnFolder_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFolder.ItemClick
        Try
            Process.Start("explorer.exe", udtFilePaths.ReportCurrPath)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(Name & " " & sProcName, ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        Try
            ' Nothing happens until a row has been clicked. Deletion runs only when CustomBox
            ' returns 2.
            If sDeleteFileName <> "" Then
                sMsg = "This command cannot be undone.  Delete selected file " & sDeleteFileName & " ?"
                iResponse = CustomBox(sMsg, 2)
                If iResponse = 2 Then
                    Kill(sDeleteFileName)
                    ' The stored name is cleared so a second Delete click cannot target a file
                    ' that is already gone. The tree is reloaded afterwards.
                    sDeleteFileName = ""
                    LoadReportFilesTreeView()
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(Name & " " & sProcName, ex)
        End Try
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        Try
            ' Opening uses the first selected row, whether or not it was clicked first.
            If lvwFiles.SelectedItems.Count = 0 Then
                sMsg = "Please select a file to open."
                CustomBox(sMsg, vbOK)
                Exit Sub
            End If
            sFileName = udtFilePaths.ReportCurrPath & lvwFiles.SelectedItems(0).Text
            gsReportName = GetFileNameWithoutExtension(lvwFiles.SelectedItems(0).Text)

            'HIDE OPEN FORM 
            Me.Hide()

            ' gsReportDocLoad is set only if the file still exists; otherwise it keeps its earlier
            ' value. The folder is remembered as LastReportOpenPath either way.
            If File.Exists(sFileName) Then gsReportDocLoad = sFileName
            udtFilePaths.LastReportOpenPath = udtFilePaths.ReportCurrPath
            Me.Dispose()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(Name & " " & sProcName, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        ' Clearing gsReportDocLoad tells the caller that no document was chosen.
        Me.Dispose() : gsReportDocLoad = ""
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show() : frmHelp.BringToFront()
    End Sub

End Class
