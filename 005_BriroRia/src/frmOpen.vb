' A file-open dialog for CAD drawings and images. A folder tree holds Desktop, Documents,
' Downloads and a Computer node with the logical drives. Selecting a folder fills in its
' subfolders and lists its valid files. Clicking a file previews it in the embedded CAD1 control,
' and Open passes it to OpenFromWelcome or merges it into gActiveCAD. getFiles sets sPathName,
' which preview, open and delete all use as the folder of the listed files, and the preview click
' sets the file name that Delete removes.
Imports System.Windows.Forms.ListView
Imports CADEngine.NET
Imports DevExpress

Public Class frmOpen
    Private sMsg As String
    Private iResponse As Integer = 0
    Private bRecentFile As Boolean
    Private bBackUpFile As Boolean
    ''' <summary>
    ''' Folder of the current file listing, set only by getFiles; it is used instead of the tree
    ''' selection when building a file path.
    ''' </summary>
    Private sPathName As String
    ''' <summary>
    ''' True while Load runs; the Finally block resets it even if loading fails.
    ''' </summary>
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' Result of the last SearchForNode call, read by the caller right after it.
    ''' </summary>
    Private SearchNode As System.Windows.Forms.TreeNode = Nothing
    Private varDirectory As String
    ''' <summary>
    ''' Full path of the last previewed file; it is cleared after a delete, so Delete does nothing
    ''' until another file is clicked.
    ''' </summary>
    Private sDeleteFileName As String
    Private iTabSelected As Integer = 0
    Private sTempOpenPath As String

    ''' <summary>
    ''' Configures the preview control (no construction point, scroll bars or auto focus) before
    ''' building the tree. Errors here show a dialog through GeneralError.
    ''' </summary>
    Private Sub frmOpen_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.Text = udtGlobal.ProgramShortName & ": Open File"
            btnOpen.Caption = "Open"
            CAD1.SetConstructionPoint(False)
            CAD1.RedrawTool()

            CAD1.ShowScrollBars(False)
            CAD1.SetAutoFocus(False)
            LoadOpenFilesTreeView()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Clears and rebuilds the node's children on every selection, so reselecting a folder
    ''' refreshes it. subDirs adds under tvOpenFiles.SelectedNode, so this depends on the selected
    ''' node being the one just chosen.
    ''' </summary>
    Private Sub folderTree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOpenFiles.AfterSelect
        Dim strPath As String
        Try
            strPath = tvOpenFiles.SelectedNode.Tag.ToString
            If strPath Is Nothing Then Exit Sub
            If CheckIllegalChars(strPath) Then Exit Sub
            If strPath IsNot "Computer" Then
                tvOpenFiles.SelectedNode.Nodes.Clear()
                subDirs(strPath)
                getFiles(strPath)
            End If
            ' Sets the tree-wide selected image to 6, the open-folder image that SetTVIcon also
            ' uses.
            tvOpenFiles.SelectedImageIndex = 6
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' A tag of four characters or fewer counts as a drive root. For example "C:\" (length 3) gets
    ''' DriveImageIndex for both states, while longer folder paths get 5 normally and 6 when
    ''' selected.
    ''' </summary>
    Private Sub SetTVIcon(Nodx As System.Windows.Forms.TreeNode)
        If Len(Nodx.Tag) <= 4 Then
            Nodx.ImageIndex = DriveImageIndex(Nodx.Tag.ToString)
            Nodx.SelectedImageIndex = Nodx.ImageIndex
        Else
            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 6
        End If
    End Sub
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        OpenFile()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        Me.Dispose()
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' Rebuilds the tree and then walks back down to the last opened folder. On Error Resume Next
    ''' skips any failing step silently.
    ''' </summary>
    Private Sub LoadOpenFilesTreeView()
        Dim astrDrives() As String
        Dim iDrive As Integer
        Dim Nodx As System.Windows.Forms.TreeNode = Nothing
        Dim iNodeCount As Integer
        Dim I1 As Integer = 0
        ' Static, but it is reassigned before each use, so the value from the previous call is
        ' never read.
        Static l As String

        On Error Resume Next
        tvOpenFiles.Nodes.Clear()
        astrDrives = IO.Directory.GetLogicalDrives
        Nodx = tvOpenFiles.Nodes.Add("Desktop")
        Nodx.Tag = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Nodx.ImageIndex = 8
        Nodx.SelectedImageIndex = 8

        Nodx = tvOpenFiles.Nodes.Add("Documents")
        Nodx.Tag = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 6

        Nodx = tvOpenFiles.Nodes.Add("Downloads")
        Nodx.Tag = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Dim newNode As System.Windows.Forms.TreeNode = tvOpenFiles.Nodes.Add("Computer")
        newNode.Tag = "Computer"
        newNode.ImageIndex = 9
        newNode.SelectedImageIndex = 9

        For iDrive = astrDrives.GetLowerBound(0) To astrDrives.GetUpperBound(0)
            Nodx = newNode.Nodes.Add(astrDrives(iDrive))
            Nodx.Tag = astrDrives(iDrive)
            SetTVIcon(Nodx)
            If LCase(CStr(Nodx.Tag)) = "c:\" Then
                ' Selecting C:\ raises AfterSelect, which lists that drive's folders and files.
                tvOpenFiles.SelectedNode = Nodx
                tvOpenFiles.SelectedNode.EnsureVisible()
                tvOpenFiles.SelectedNode.Expand()
            End If
        Next
        iNodeCount = modUtilties.GetSubNodes(udtFilePaths.LastCADOpenPath)

        ' The candidate tag starts from the first two FileNodes entries. With "C:", "Data", "Maps"
        ' it is "C:\Data", and after a match it becomes "C:\Data\Maps" for the next pass.
        l = FileNodes(I1) & "\" & FileNodes(I1 + 1)

        ' go to last node selected
        For I1 = 0 To iNodeCount - 1
            If SearchForNode(l) Then
                ' Selecting the match raises AfterSelect, which adds its child folders, so the
                ' next, deeper tag can be found on the following pass.
                tvOpenFiles.SelectedNode = SearchNode
                tvOpenFiles.SelectedNode.Expand()
                tvOpenFiles.SelectedNode.EnsureVisible()
                If tvOpenFiles.SelectedNode Is Nothing Then Exit Sub
                varDirectory = tvOpenFiles.SelectedNode.Tag
                If l.ToUpper <> "C:\" Then
                    l = l & "\" & FileNodes(I1 + 2)
                End If
            End If
        Next I1
    End Sub
    ''' <summary>
    ''' Clears the preview first, so an empty or multiple selection leaves it blank. It records the
    ''' folder and file for Delete and sets the global udtGlobal.FileExt.
    ''' </summary>
    Private Sub lvwFiles_Click(sender As Object, e As EventArgs) Handles lvwFiles.Click
        ' The folder comes from the current file listing, not from the tree selection, which may
        ' not match the listed files.
        Dim OpenPath As String = sPathName
        Dim sFileName As String
        Try
            Me.CAD1.ClearDrawing()

            If lvwFiles.SelectedItems.Count <> 1 Then Exit Sub
            sFileName = OpenPath & "\" & lvwFiles.SelectedItems(0).Text
            sTempOpenPath = OpenPath
            sDeleteFileName = sFileName
            udtGlobal.FileExt = GetFileExtension(sFileName).ToLower
            Select Case udtGlobal.FileExt
                Case ".bmp", ".jpg", ".jpeg", ".png", ".JPEG"
                    CAD1.AddBitmapEntity(sFileName)
                Case ".dxf"
                    CAD1.LoadDXF(sFileName)
                ' Any extension other than an image or .dxf is loaded with LoadLAS.
                Case Else
                    CAD1.LoadLAS(sFileName)
            End Select
            CAD1.ZoomAllTool()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 3 whatever drive name is passed.
    ''' </summary>
    Private Function DriveImageIndex(driveName As String) As Integer
        'return an image in the imagelist depending on the drive type
        'C: Drive
        DriveImageIndex = 3
    End Function
    ''' <summary>
    ''' Returns False unless FindNode found a node; the node itself is left in SearchNode.
    ''' </summary>
    Public Function SearchForNode(strNodeTag As String) As Boolean
        ' Returns true if a node with the same tag is found
        SearchNode = FindNode(strNodeTag)
        If Not SearchNode Is Nothing Then SearchForNode = True
    End Function
    ''' <summary>
    ''' Depth-first, pre-order search through each root and its descendants, comparing tags exactly
    ''' and case-sensitively. It returns the first match or Nothing. Exceptions are logged without a
    ''' dialog.
    ''' </summary>
    Private Function FindNode(strNodeTag As String) As System.Windows.Forms.TreeNode
        'search the treeview for the node
        Dim n As System.Windows.Forms.TreeNode = Nothing
        Try
            For Each n2 As System.Windows.Forms.TreeNode In tvOpenFiles.Nodes
                If n2.Tag.ToString() = strNodeTag Then
                    n = n2
                    Exit For
                Else
                    n = FindNodeRecursive(n2, strNodeTag)
                    If Not n Is Nothing Then Exit For
                End If
            Next

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
        FindNode = n
    End Function
    ''' <summary>
    ''' Returns as soon as any descendant matches; Nothing means the whole subtree was searched
    ''' without a match.
    ''' </summary>
    Private Function FindNodeRecursive(n As System.Windows.Forms.TreeNode, strNodeTag As String) As System.Windows.Forms.TreeNode
        'if this is the node we're looking for, exit recursion and return the node
        'else look at all its child nodes
        For Each n2 As System.Windows.Forms.TreeNode In n.Nodes
            If n2.Tag.ToString() = strNodeTag Then
                FindNodeRecursive = n2
                Exit Function
            Else
                'when the recursion terminates (bottom of tree reached?) return Nothing
                FindNodeRecursive = FindNodeRecursive(n2, strNodeTag)
                If Not FindNodeRecursive Is Nothing Then Exit Function
            End If
        Next
        FindNodeRecursive = Nothing
    End Function

    ''' <summary>
    ''' Adds one child node per subfolder, tagged with its full path. Grandchildren are added only
    ''' when that child is selected. If GetDirectories throws, for example on an unreadable folder,
    ''' the error is logged and no nodes are added.
    ''' </summary>
    Private Sub subDirs(Path As String)
        Try
            Dim directories() As String = IO.Directory.GetDirectories(Path)
            Dim nodeIndex As Integer = tvOpenFiles.SelectedNode.Index
            Dim newNodeVal As String
            Dim subNodx As System.Windows.Forms.TreeNode = Nothing

            For Each folder In directories
                Dim fold As New IO.DirectoryInfo(folder)
                newNodeVal = fold.Name
                subNodx = tvOpenFiles.SelectedNode.Nodes.Add(newNodeVal)
                ' Only ImageIndex is set, so a selected node shows the tree-wide selected image.
                subNodx.ImageIndex = 5
                subNodx.Tag = folder
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the files in Path that pass IsFileExtensionValid, with their last-write date. Each
    ''' item's Tag holds the full path.
    ''' </summary>
    Private Sub getFiles(Path As String)
        Dim listitem As ListViewItem
        Try
            Dim file As String
            ' Reading the folder comes before clearing the list and setting sPathName. If GetFiles
            ' throws, the previous listing and folder stay in step.
            Dim files() As String = IO.Directory.GetFiles(Path)
            lvwFiles.Items.Clear()
            sPathName = Path
            For Each file In files
                listitem = New ListViewItem
                Dim fil As New IO.FileInfo(file)
                Dim FilName = fil.Name
                Dim Modif As String
                If IsFileExtensionValid(fil.Name) Then
                    Modif = fil.LastWriteTime.Date.ToShortDateString
                    listitem.Text = FilName
                    listitem.SubItems.Add(Modif)
                    lvwFiles.Items().Add(listitem).Tag = file
                    listitem = Nothing
                End If
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The static sorter persists across clicks, so each click toggles the order. The first click
    ''' installs the sorter, which sorts at once; later clicks re-sort with Sort.
    ''' </summary>
    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvwFiles.ColumnClick
        Static m As modSort.ListViewItemSorterClass
        If m Is Nothing Then _
            m = New modSort.ListViewItemSorterClass

        ' set or reset the sort properties of the SorterClass:
        m.CultureInfoName = "iv"        ' or leave blank for current culture
        m.Column = e.Column             ' set column to be sorted
        m.ColumnType = m.DetectColumnType(Me.lvwFiles, e.Column)
        m.CompareMethod = CompareMethod.Binary
        m.CompareFromLeftToDiff = False ' empty char at left go to top
        m.InvertSortOrder()             ' toggle order Alternating/asc/desc

        ' set the sorter or call its Sort method  
        If lvwFiles.ListViewItemSorter Is Nothing Then
            lvwFiles.ListViewItemSorter = m
        Else
            lvwFiles.Sort()
        End If
    End Sub

    ''' <summary>
    ''' Opens Explorer at the selected node's tag; for the Computer node that tag is the literal
    ''' "Computer".
    ''' </summary>
    Private Sub btnFolder_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFolder.ItemClick
        Dim OpenPath As String = tvOpenFiles.SelectedNode.Tag
        Try
            Process.Start("explorer.exe", OpenPath)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        Try
            If sDeleteFileName <> String.Empty Then
                sMsg = "This command cannot be undone.  Delete print layout " & sDeleteFileName & " ?"
                ' The delete branch runs only when CustomBox returns 2.
                iResponse = CustomBox(sMsg, DialogBoxType.YesNo)
                If iResponse = 2 Then
                    Kill(sDeleteFileName)
                    sDeleteFileName = String.Empty
                    ' Points the last-open path at the deleted file's folder, so the rebuilt tree
                    ' reselects it and relists its files.
                    udtFilePaths.LastCADOpenPath = sTempOpenPath
                    LoadOpenFilesTreeView()
                    CAD1.ClearDrawing()
                    CAD1.RedrawTool()
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub lblScreen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles lblScreen.ItemClick
        ' Sets the global gbShowAllFiles flag and nothing else.
        gbShowAllFiles = True
    End Sub

    ''' <summary>
    ''' A part's open from its home screen (012: frmOpen.PDS.vb) takes the chosen file and sets
    ''' bOpened, and the file is not merged. Where no part writes it, the call drops out.
    ''' </summary>
    Partial Private Sub OpenFromWelcome(ByVal sFullName As String, ByRef bOpened As Boolean)
    End Sub

    ''' <summary>
    ''' Hides the form, records the folder as LastCADOpenPath, then gives OpenFromWelcome the first
    ''' chance. When no partial implementation exists, the call is removed and bOpened stays False.
    ''' If it reports the file as opened, the method returns with the form hidden. Otherwise the
    ''' file is placed into gActiveCAD next to the current drawing.
    ''' </summary>
    Private Sub OpenFile()
        Dim pPtA, pPtB, pPtC As Point2d
        Dim OpenPath As String = sPathName
        Dim sFullName As String
        Dim sExt As String, bPlace As Boolean
        Try
            If lvwFiles.SelectedItems.Count = 0 Then Exit Sub
            Me.Hide()

            sFullName = OpenPath & "\" & lvwFiles.SelectedItems(0).Text
            sExt = GetFileExtension(sFullName).ToLower
            udtFilePaths.LastCADOpenPath = sPathName
            Dim bOpened As Boolean
            OpenFromWelcome(sFullName, bOpened)
            If bOpened Then Exit Sub
            gActiveCAD.SelectAll()
            gActiveCAD.ZoomSelectedTool()
            ' Zooms to everything in the drawing so the second point returned by GetCurrentZoomBP
            ' marks the drawing's extent.
            GetCurrentZoomBP(pPtA, pPtB)
            pPtB.X = pPtB.X + 1
            ' The merge X is one unit past that point. For example, if pPtB.X is 40, the DXF is
            ' merged at X 41.
            pPtC.X = pPtB.X
            Select Case sExt
                Case ".bmp", ".jpg", ".jpeg", ".png"
                    ' Images are added at 10 pixels per inch instead of being merged.
                    gActiveCAD.SetBitmapPixelsPerInch(10)
                    bPlace = gActiveCAD.AddBitmapEntity(sFullName)
                Case Else
                    gActiveCAD.MergeDXFWithPoint(sFullName, pPtC.X, pPtC.Y)
            End Select
            ' Once placement is done, temp files are removed, the user tool is reset, the
            ' selection is cleared and preview mode is turned off before the form is disposed.
            KillTempFiles()
            glCurrUserTool = 0
            gActiveCAD.DeSelectAll()

            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(False)
            Me.Dispose()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
