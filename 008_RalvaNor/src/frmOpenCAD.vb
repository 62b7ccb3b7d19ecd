' Drives a dialog that browses folders, a recent-files list and a backup folder, previews the
' chosen file in an embedded CAD control, and then either opens it into the active drawing or
' merges it beside what is already drawn. The folder tree is filled on demand: selecting a node
' rebuilds its child folders and the file list. Restoring the last folder therefore selects one
' node after another, so each level exists before the next one is searched. Each preview records
' its path in shared fields that the delete and open commands read. Two flags and the selected tab
' index tell OpenFile which source to take the path from, and the global tool value picks opening
' (2086) or merging (2084).
Imports System.IO
Imports CADEngine.NET
Imports FocusedTextBox
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraTab

Public Class frmOpenCAD
    ''' <summary>
    ''' Message text and dialog result shared by the prompts in delete and open; each prompt
    ''' overwrites the previous values.
    ''' </summary>
    Private sMsg As String = ""
    Private iResponse As Integer = 0
    ''' <summary>
    ''' Set only when exactly one recent-file entry is selected. OpenFile takes its path from that
    ''' list before any other source.
    ''' </summary>
    Private bRecentFile As Boolean = False
    ''' <summary>
    ''' Same role for the backup list. OpenFile checks it after bRecentFile, so it is used only when
    ''' no recent entry is flagged.
    ''' </summary>
    Private bBackUpFile As Boolean = False
    ''' <summary>
    ''' Folder whose files are in the list view, set by getFiles only after that folder was read.
    ''' Preview and open join it to an item name with a backslash.
    ''' </summary>
    Private sPathName As String = ""
    ''' <summary>
    ''' True while the form fills its lists, so the list selection handlers ignore the events raised
    ''' while the lists are built.
    ''' </summary>
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' Result slot for SearchForNode, read by LoadOpenFilesTreeView right after a successful
    ''' search.
    ''' </summary>
    Private SearchNode As TreeNode = Nothing
    Private varDirectory As String = ""
    ''' <summary>
    ''' Full path of the file last previewed from any of the three sources; while it is empty the
    ''' delete command does nothing.
    ''' </summary>
    Private sDeleteFileName As String = ""
    ''' <summary>
    ''' Visible tab page: 0 for folders, 1 for recent files, 2 for backups, as the delete and folder
    ''' commands use it.
    ''' </summary>
    Private iTabSelected As Integer = 0
    ''' <summary>
    ''' Folder tied to the last preview. Delete on the folders tab stores it as the last open path
    ''' before the tree is rebuilt.
    ''' </summary>
    Private sTempOpenPath As String = ""

    Private Sub frmOpen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' Raised first so that list events fired while filling do not load previews. The
            ' Finally block lowers it even if a step fails.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' OpenFile treats the same two tool values as open and merge; any other value leaves
            ' the default title and caption.
            Select Case glCurrUserTool
                Case 2086
                    Me.Text = udtGlobal.ProgramTitle & ": Open File"
                    btnOpen.Caption = "Open"
                Case 2084
                    Me.Text = udtGlobal.ProgramTitle & ": Merge File"
                    btnOpen.Caption = "Merge"
            End Select
            CAD1.SetConstructionPoint(False)
            CAD1.RedrawTool()
            CAD1.ShowScrollBars(False)
            CAD1.SetAutoFocus(False)
            ' Tree first, then the recent list, then the backup list. The backup path is read as a
            ' folder whose file names are listed.
            LoadOpenFilesTreeView()
            LoadRecentFilesTree()
            LoadBackUpFilesTree(gsBackUpPath)

        Catch ex As Exception

            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        Finally

            bIsLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Each page clears the flag of the other list but not its own. A selection made earlier on the
    ''' recent or backup list is therefore still used by OpenFile when the user returns to that
    ''' page. The folders page clears both flags, so OpenFile falls back to the list view.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabOpen.SelectedPageChanged

        Try

            If e.Page Is tabOpen.TabPages(0) Then

                iTabSelected = 0
                bRecentFile = False
                bBackUpFile = False

            Else

                If e.Page Is tabOpen.TabPages(1) Then

                    iTabSelected = 1
                    bBackUpFile = False

                Else

                    If e.Page Is tabOpen.TabPages(2) Then

                        iTabSelected = 2
                        bRecentFile = False

                    End If

                End If

            End If

        Catch ex As Exception

            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Private Sub folderTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOpenFiles.AfterSelect

        Try

            ' Every node except Computer is reloaded on each selection: its children are discarded
            ' and rebuilt from disk along with the file list. A folder's subfolders thus appear in
            ' the tree only after it has been selected once.
            Dim sSelectedDir As String = tvOpenFiles.SelectedNode.Tag.ToString

            If Not sSelectedDir Is Nothing Then

                If Not CheckIllegalChars(sSelectedDir) Then

                    If Not sSelectedDir Is "Computer" Then

                        ' Clearing first keeps repeated selections from adding the same subfolders
                        ' twice. subDirs adds to whichever node is selected, which here is the
                        ' node being read.
                        tvOpenFiles.SelectedNode.Nodes.Clear()
                        subDirs(sSelectedDir)
                        getFiles(sSelectedDir)

                    End If

                    tvOpenFiles.SelectedImageIndex = 6

                End If

            End If

        Catch ex As Exception

            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Tags longer than four characters are treated as folders and get the folder images. Short
    ''' tags such as "C:\" (three characters) are drive roots and take their image from
    ''' DriveImageIndex.
    ''' </summary>
    Private Sub SetTVIcon(ByVal Nodx As System.Windows.Forms.TreeNode)

        If Len(Nodx.Tag) > 4 Then

            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 6

        Else

            Nodx.ImageIndex = DriveImageIndex(Nodx.Tag.ToString)
            Nodx.SelectedImageIndex = Nodx.ImageIndex

        End If

    End Sub

    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.ItemClick

        Call OpenFile()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.ItemClick

        Me.Dispose()

    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick

        Call frmHelp.Show()

    End Sub

    ''' <summary>
    ''' Builds the fixed roots (Desktop, Documents, Downloads, and Computer with one child per
    ''' logical drive), then walks down toward a saved folder. With On Error Resume Next any failing
    ''' statement is skipped and the method carries on.
    ''' </summary>
    Private Sub LoadOpenFilesTreeView()

        Dim iLoop As Integer = 0
        Dim iNode As Integer = 0
        Dim tNod As System.Windows.Forms.TreeNode = Nothing
        Dim tNodComp As System.Windows.Forms.TreeNode = Nothing
        Dim sDrives() As String,
            items As Integer

        On Error Resume Next

        'Clear the treeview control
        tvOpenFiles.Nodes.Clear()

        'Load all the logical drives into string array
        sDrives = System.IO.Directory.GetLogicalDrives

        'Add Searched path to Tree
        tNod = tvOpenFiles.Nodes.Add("Desktop")
        tNod.Tag = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        'with Desktop icon
        tNod.ImageIndex = 8
        tNod.SelectedImageIndex = 8

        'Add Searched path to Tree
        tNod = tvOpenFiles.Nodes.Add("Documents")
        tNod.Tag = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        'with folder icon
        tNod.ImageIndex = 5
        tNod.SelectedImageIndex = 6

        'Add Searched path to Tree
        tNod = tvOpenFiles.Nodes.Add("Downloads")
        tNod.Tag = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads")
        'with folder icon
        tNod.ImageIndex = 2
        tNod.SelectedImageIndex = 2

        'Add computer name icon
        tNodComp = tvOpenFiles.Nodes.Add("Computer")
        tNodComp.Tag = "Computer"
        tNodComp.ImageIndex = 9
        tNodComp.SelectedImageIndex = 9

        'Loop through and display each drive in treeview
        For iLoop = sDrives.GetLowerBound(0) To sDrives.GetUpperBound(0)

            'Add node
            tNod = tNodComp.Nodes.Add(sDrives(iLoop))
            tNod.Tag = sDrives(iLoop)
            Call SetTVIcon(tNod)

            ' The tag is lowercased so "C:\" matches. Selecting that drive raises AfterSelect,
            ' which reads its subfolders and files; this is the view left when no deeper path is
            ' reached.
            If LCase(tNod.Tag) = "c:\" Then
                tvOpenFiles.SelectedNode = tNod
                tvOpenFiles.SelectedNode.EnsureVisible()
                tvOpenFiles.SelectedNode.Expand()
            End If

        Next

        ' GetSubNodes gives the number of passes the loop below makes over the parts held in
        ' FileNodes.
        items = GetSubNodes()

        ' The search starts from the first two parts joined by a backslash. For parts "C:",
        ' "Data", "Jobs" the buffer is "C:\Data", then "C:\Data\Jobs" once that node is found.
        Static sBuffer As String = ""

        'Search for last directory
        sBuffer = FileNodes(iNode) & "\" & FileNodes(iNode + 1)

        'Only looking for as many nodes as GetSubNodes returned
        For iNode = 0 To items - 1

            ' A found node is selected, which fires AfterSelect and loads its children from disk.
            ' That is what makes the next, deeper tag findable in the following pass, because
            ' FindNode only searches nodes already in the tree. If a level is not found, the
            ' buffer is not extended and later passes retry the same path.
            If SearchForNode(sBuffer) Then

                tvOpenFiles.SelectedNode = SearchNode
                tvOpenFiles.SelectedNode.Expand()
                tvOpenFiles.SelectedNode.EnsureVisible()

                If tvOpenFiles.SelectedNode Is Nothing Then

                    Exit Sub

                Else
                    ' Keeps the tag of the deepest node reached so far.
                    varDirectory = tvOpenFiles.SelectedNode.Tag

                    ' A drive root already ends in a backslash, so no further part is appended to
                    ' it.
                    If sBuffer.ToUpper = "C:\" Then
                    Else
                        sBuffer = sBuffer & "\" & FileNodes(iNode + 2)
                    End If
                End If

            Else
            End If

        Next iNode

    End Sub

    ''' <summary>
    ''' The recent list has 20 slots (indexes 0 to 19) filled by GetRecentFiles. Only non-empty
    ''' entries whose file still exists are shown, as full paths, and no item is left selected.
    ''' </summary>
    Private Sub LoadRecentFilesTree()

        Dim iIndex As Integer = 0

        Call GetRecentFiles()

        lstRecentFiles.Items.Clear()

        For iIndex = 0 To 19

            If Not gsRecentFiles(iIndex) = "" Then

                If System.IO.File.Exists(gsRecentFiles(iIndex)) Then

                    lstRecentFiles.Items.Add(gsRecentFiles(iIndex))

                End If

            End If

        Next

        lstRecentFiles.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Lists only the file names in the backup folder, not full paths. Both the preview and
    ''' OpenFile rebuild the path as gsBackUpPath followed by the name with no separator added, so
    ''' that path must end with one. If the folder cannot be read, the error is reported and the
    ''' list keeps its previous contents.
    ''' </summary>
    Private Sub LoadBackUpFilesTree(ByVal Path As String)

        Dim path1() As String
        Dim path2 As String = ""

        Try

            path1 = System.IO.Directory.GetFiles(Path)

            lstBackUpFiles.Items.Clear()

            For Each path2 In path1

                Dim FI As New FileInfo(path2)
                Dim ListItem As String = FI.Name

                lstBackUpFiles.Items.Add(ListItem)

            Next

            lstBackUpFiles.SelectedIndex = -1

        Catch ex As Exception

            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Previews the clicked file in the embedded CAD control and records its path for delete. The
    ''' preview is cleared first, and a file is loaded only when exactly one item is selected.
    ''' </summary>
    Private Sub lvwFiles_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles lvwFiles.Click

        Dim objNode As TreeNode = tvOpenFiles.SelectedNode

        Dim sFileName As String,
            sFilePath As String = sPathName

        Try

            CAD1.ClearDrawing()

            If lvwFiles.SelectedItems.Count = 1 Then

                ' sPathName comes from getFiles, so this is the folder currently listed plus the
                ' item name.
                sFileName = sFilePath & "\" & lvwFiles.SelectedItems(0).Text

                sTempOpenPath = sFilePath
                sDeleteFileName = sFileName

                ' The extension is lowercased before the Select Case. Anything that is not one of
                ' the listed image types or .dxf is handed to LoadLAS.
                udtGlobal.FileExt = GetFileExtension(sFileName).ToLower

                Select Case udtGlobal.FileExt
                    Case ".bmp", ".jpg", ".jpeg", ".png", ".JPEG"
                        CAD1.AddBitmapEntity(sFileName)
                    Case ".dxf"
                        CAD1.LoadDXF(sFileName)
                    Case Else
                        CAD1.LoadLAS(sFileName)
                End Select

                'Set zoom back to the original
                CAD1.ZoomAllTool()

            End If

        Catch ex As Exception

            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Recent entries are full paths, so the file is loaded directly. sTempOpenPath, however, takes
    ''' the folder of the tree's selected node, not the folder of the recent file. Events raised
    ''' during load are ignored.
    ''' </summary>
    Private Sub lstRecentFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstRecentFiles.SelectedIndexChanged

        Dim sFilePath As String,
            sFileName As String

        If Not bIsLoading Then

            sFilePath = tvOpenFiles.SelectedNode.Tag

            CAD1.ClearDrawing()

            If lstRecentFiles.SelectedItems.Count = 1 Then

                sFileName = lstRecentFiles.SelectedItem.ToString

                sTempOpenPath = sFilePath
                sDeleteFileName = sFileName

                udtGlobal.FileExt = GetFileExtension(sFileName).ToLower

                Select Case udtGlobal.FileExt
                    Case ".bmp", ".jpg", ".jpeg", ".png"
                        CAD1.AddBitmapEntity(sFileName)
                    Case ".dxf"
                        CAD1.LoadDXF(sFileName)
                    Case Else
                        CAD1.LoadLAS(sFileName)
                End Select

                'Set zoom back to the original
                CAD1.ZoomAllTool()

            End If

            ' The flag follows the selection and is true only with exactly one entry selected. The
            ' backup flag is dropped so OpenFile reads this list.
            bRecentFile = (lstRecentFiles.SelectedItems.Count = 1)
            bBackUpFile = False

        End If

    End Sub

    ''' <summary>
    ''' Backup entries are previewed through LoadLAS whatever their extension, and sTempOpenPath is
    ''' left unchanged.
    ''' </summary>
    Private Sub lstBackUpFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBackUpFiles.SelectedIndexChanged

        If Not bIsLoading Then

            CAD1.ClearDrawing()

            If lstBackUpFiles.SelectedItems.Count = 1 Then

                ' Backup folder and file name are joined without a separator, so gsBackUpPath
                ' carries its own trailing one.
                Dim sFileName As String = gsBackUpPath & lstBackUpFiles.SelectedItem.ToString

                sDeleteFileName = sFileName

                CAD1.LoadLAS(sFileName)

                'Set zoom back to the original
                CAD1.ZoomAllTool()

            End If

            bRecentFile = False
            ' As with the recent list, the flag is true only with exactly one entry selected, and
            ' the other list's flag is cleared.
            bBackUpFile = (lstBackUpFiles.SelectedItems.Count = 1)

        End If

    End Sub

    ''' <summary>
    ''' Returns 3 for every drive name; the argument is not examined.
    ''' </summary>
    Private Function DriveImageIndex(ByVal driveName As String) As Integer

        DriveImageIndex = 3

    End Function

    ''' <summary>
    ''' Stores the match in SearchNode and reports whether one was found. The caller reads the node
    ''' from that field rather than from a return value.
    ''' </summary>
    Public Function SearchForNode(ByVal strNodeTag As String) As Boolean

        'Purpose:   To expand to and select a desired node from tag name

        SearchForNode = False

        SearchNode = FindNode(strNodeTag)

        If Not SearchNode Is Nothing Then

            SearchForNode = True

        End If

    End Function

    ''' <summary>
    ''' Depth-first, pre-order search over the nodes currently in the tree. The first node whose tag
    ''' text equals the argument exactly, including case, is returned. Any error during the walk is
    ''' logged without a dialog, and the function then returns Nothing.
    ''' </summary>
    Private Function FindNode(ByVal strNodeTag As String) As TreeNode

        'Purpose:   To find a node based on node tag

        'check if the node tag itself has the string
        Try

            For Each tmpDevNode As TreeNode In tvOpenFiles.Nodes

                If tmpDevNode.Tag.ToString = strNodeTag Then

                    'return node to calling method
                    Return tmpDevNode

                Else

                    'tags of child nodes
                    Dim tmpfindnode As TreeNode = FindNodeRecursive(tmpDevNode, strNodeTag)

                    If Not tmpfindnode Is Nothing Then

                        Return tmpfindnode

                    End If

                End If

            Next

            Return Nothing

        Catch ex As Exception

            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Function

    ''' <summary>
    ''' Recursion for FindNode: it checks each child's tag, then descends into that child before
    ''' moving to the next sibling, and stops at the first match. It has no handler of its own, so
    ''' exceptions go up to FindNode's.
    ''' </summary>
    Private Function FindNodeRecursive(ByVal n As TreeNode, ByVal strNodeTag As String) As TreeNode

        'Purpose:   Support method for FindNode

        'checks child nodes of the node passed
        For Each tmpNode As TreeNode In n.Nodes

            If tmpNode.Tag.ToString = strNodeTag Then

                'returns the node
                Return tmpNode

            Else

                'recursively checks the nodes of each child
                Dim tmpFindNode As TreeNode = FindNodeRecursive(tmpNode, strNodeTag)

                If Not tmpFindNode Is Nothing Then

                    Return tmpFindNode

                End If

            End If

        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Adds one node per subfolder of Path under the currently selected node, so the caller must
    ''' select the node for Path first. New nodes carry the folder path as their tag and stay empty
    ''' until they are selected. A folder that cannot be read is logged without a dialog and gets no
    ''' children.
    ''' </summary>
    Private Sub subDirs(ByVal Path As String)

        Dim sDirecth() As String
        Dim sChild As String = ""
        Dim c As System.Windows.Forms.TreeNode = Nothing

        Try

            'Load array of child directories
            sDirecth = System.IO.Directory.GetDirectories(Path)

            'Get current index of selected directory node in treeview
            Dim index As Integer = tvOpenFiles.SelectedNode.Index

            For Each sChild In sDirecth

                ' Create a directory info from each path that is returned.
                Dim dirInfo As New DirectoryInfo(sChild)
                ' Assign the directory name to a variable.
                Dim DirectoryName As String = dirInfo.Name

                'add subnode to current selected node in treeview
                c = tvOpenFiles.SelectedNode.Nodes.Add(DirectoryName)
                c.ImageIndex = 5
                c.Tag = sChild

            Next

        Catch ex As Exception

            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Fills the file list with the files of Path that pass IsFileExtensionValid, showing name and
    ''' last-write date. Each item's tag keeps the full path.
    ''' </summary>
    Private Sub getFiles(ByVal Path As String)

        Const iFILE_NAME As Integer = 0
        Const iFILE_DATE As Integer = 1

        Dim vFilex() As String
        Dim sFilex As String

        Try

            ' GetFiles runs before the list is cleared and sPathName is updated. If Path cannot be
            ' read, both the list and sPathName stay on the previous folder and remain consistent
            ' with each other.
            vFilex = System.IO.Directory.GetFiles(Path)

            lvwFiles.Items.Clear()
            sPathName = Path

            'Loop through files in directory, adding each to listview
            For Each sFilex In vFilex

                Dim objFilex As System.Windows.Forms.ListViewItem = New ListViewItem()
                Dim fileInfo As New FileInfo(sFilex)
                Dim sFileName As String = fileInfo.Name

                If IsFileExtensionValid(fileInfo.Name) = True Then

                    Dim sModifDate As String = fileInfo.LastWriteTime.Date.ToShortDateString

                    objFilex.Text = sFileName
                    objFilex.SubItems.Add(sModifDate)

                    lvwFiles.Items.Add(objFilex).Tag = sFilex

                    objFilex = Nothing

                End If

            Next

        Catch ex As Exception

            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' One sorter instance lives across clicks. Every click sets the clicked column, re-detects its
    ''' type and inverts the order, so the order flips on each click, even when a different column
    ''' is clicked. The first click sorts by assigning the sorter; later clicks call Sort on the
    ''' same instance.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwFiles.ColumnClick

        Static sorter As ListViewItemSorterClass

        'Create an instance of Sorter Class
        If sorter Is Nothing Then sorter = New ListViewItemSorterClass

        'Set the SortOrder
        sorter.CultureInfoName = "iv"
        sorter.Column = e.Column
        sorter.ColumnType = sorter.DetectColumnType(lvwFiles, e.Column)
        sorter.CompareMethod = CompareMethod.Binary
        sorter.CompareFromLeftToDiff = False
        sorter.InvertSortOrder()

        'Sorts your items
        If lvwFiles.ListViewItemSorter Is Nothing Then
            'Assign the sorter only for the column you clicked
            lvwFiles.ListViewItemSorter = sorter
        Else
            'Instead of creating instance each time click do it on the instance
            lvwFiles.Sort()
        End If

    End Sub

    ''' <summary>
    ''' On the backup tab Explorer opens a fixed backup folder under gsSystemPath. On either other
    ''' tab, including the recent tab, it opens the folder of the tree's selected node.
    ''' </summary>
    Private Sub btnFolder_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFolder.ItemClick

        Dim objNode As TreeNode = tvOpenFiles.SelectedNode

        Dim sFilePath As String = objNode.Tag

        Try

            Select Case iTabSelected
                Case 2
                    Process.Start("explorer.exe", gsSystemPath & "\Patterns\BackUp\")
                Case Else
                    Process.Start("explorer.exe", sFilePath)
            End Select

        Catch ex As Exception

            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Deletes the file last previewed from any source after a prompt, where a result of 2 is taken
    ''' as Yes. Clearing sDeleteFileName afterwards means another press does nothing until a new
    ''' file is previewed.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.ItemClick

        Dim iIndex As Integer = 0

        Try

            If sDeleteFileName = "" Then Exit Sub

            sMsg = "This command cannot be undone.  Delete print layout " &
                sDeleteFileName & " ?"
            iResponse = CustomBox(sMsg, 2)

            'Yes pressed
            If iResponse = 2 Then

                ' Delete the file
                Kill(sDeleteFileName)
                sDeleteFileName = ""

                ' Only the list of the visible tab is rebuilt; the recent branch repeats the steps
                ' of LoadRecentFilesTree.
                Select Case iTabSelected
                    Case 2
                        Call LoadBackUpFilesTree(gsBackUpPath)
                    Case 1
                        Call GetRecentFiles()

                        lstRecentFiles.Items.Clear()

                        For iIndex = 0 To 19

                            If Not gsRecentFiles(iIndex) = "" Then

                                If System.IO.File.Exists(gsRecentFiles(iIndex)) Then

                                    lstRecentFiles.Items.Add(gsRecentFiles(iIndex))

                                End If

                            End If

                        Next

                        lstRecentFiles.SelectedIndex = -1
                    Case Else
                        'Managed to find file to open on it's own, so stick with the folder instead of C:\ default.
                        udtFilePaths.LastCADOpenPath = sTempOpenPath
                        ' Rebuilding resets the tree to its fixed roots and drive nodes before
                        ' walking down again.
                        Call LoadOpenFilesTreeView()
                End Select

                ' The deleted file may still be in the preview, so the preview is cleared and
                ' redrawn.
                CAD1.ClearDrawing()
                CAD1.RedrawTool()

            End If

        Catch ex As Exception

            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Only sets a global flag; nothing in this form reads it.
    ''' </summary>
    Private Sub lblScreen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles lblScreen.ItemClick

        gbShowAllFiles = True

    End Sub

    ''' <summary>
    ''' Loads the chosen file into the active drawing and closes the dialog. The source is picked in
    ''' a fixed order: a flagged recent entry, then a flagged backup entry, then the list view's
    ''' selected item. Open mode replaces the drawing and merge mode adds the file beside the
    ''' existing content. Both end by saving a fresh undo level 0 and resetting the tool value.
    ''' </summary>
    Private Sub OpenFile()

        Dim objNode As TreeNode = tvOpenFiles.SelectedNode

        Dim sCurrentPath As String = sPathName

        Dim sFileName As String,
            a As Point2d,
            b As Point2d,
            c As Point2d,
            lHandle As Long,
            bStatus As Boolean,
            sFullFilePath As String

        Try

            ' With no list item selected and neither flag set there is nothing to open, and the
            ' dialog stays visible.
            If lvwFiles.SelectedItems.Count = 0 And bRecentFile = False And bBackUpFile = False Then

                sMsg = "Please select a file to open."
                iResponse = CustomBox(sMsg, 1)

                Exit Sub

            End If

            ' The form is hidden before loading and disposed only after the load and undo save
            ' succeed.
            Me.Hide()

            'Reset if empty
            If gsDrawingName = "" Then gsDrawingName = "Drawing 1"
            ' A tool value of 0 is treated as open mode.
            If glCurrUserTool = 0 Then glCurrUserTool = 2086

            'Get proper path to selected file
            If bRecentFile Then

                sFullFilePath = Trim(lstRecentFiles.Text)

                udtFilePaths.LastCADOpenPath = GetDirectoryName(sFullFilePath)
                udtFilePaths.CurrPath = udtFilePaths.LastCADOpenPath & "\"

                udtGlobal.FileExt = GetFileExtension(sFullFilePath).ToLower
                ' The drawing name is built with the lowercased extension taken from
                ' udtGlobal.FileExt.
                gsDrawingName = GetFileNameWithoutExtension(sFullFilePath) & udtGlobal.FileExt

            Else

                If bBackUpFile Then
                    sFullFilePath = gsBackUpPath & lstBackUpFiles.Text
                    udtGlobal.FileExt = GetFileExtension(sFullFilePath).ToLower
                    ' In open mode a backup loads as the untitled "Drawing 1", and the last open
                    ' path is left unchanged.
                    If glCurrUserTool = 2086 Then gsDrawingName = "Drawing 1"
                Else
                    If glCurrUserTool = 2086 Then gsDrawingName = lvwFiles.SelectedItems(0).Text
                    'Set ObjectName to current file name
                    sFullFilePath = sCurrentPath & "\" & lvwFiles.SelectedItems(0).Text
                    udtGlobal.FileExt = GetFileExtension(sFullFilePath).ToLower

                    udtFilePaths.LastCADOpenPath = sPathName
                    If glCurrUserTool = 2086 Then udtFilePaths.CurrPath = sPathName & "\"
                    ' Opening from the Examples folder also gives an untitled drawing. The test
                    ' compares against CurrPath with its trailing backslash, so it matches only
                    ' when gsSystemPath ends with a separator.
                    If glCurrUserTool = 2086 AndAlso udtFilePaths.CurrPath = gsSystemPath & "Examples\" Then gsDrawingName = "Drawing 1"
                End If

            End If

            Select Case glCurrUserTool

                ' Both branches below load the file the same way; a non-empty drawing is simply
                ' cleared and redrawn first.
                Case 2086

                    'Clear if there is something on screen
                    If Not gActiveCAD.IsDrawingEmpty Then

                        gActiveCAD.ClearDrawing()
                        gActiveCAD.RedrawTool()

                        Select Case udtGlobal.FileExt
                            Case ".bmp", ".jpg", ".jpeg", ".png"
                                gActiveCAD.SetBitmapPixelsPerInch(10)
                                ' Images are added at 10 pixels per inch. The newest entity, found
                                ' with Last, is selected so it can be moved to layer 89, then
                                ' deselected.
                                bStatus = gActiveCAD.AddBitmapEntity(sFullFilePath)
                                If bStatus Then

                                    bStatus = gActiveCAD.Last(lHandle)
                                    bStatus = gActiveCAD.SetSelected(lHandle, True)
                                    If bStatus Then gActiveCAD.SetLayer(lHandle, 89)
                                    gActiveCAD.DeSelectAll()
                                    gActiveCAD.RedrawTool()

                                End If
                            Case ".dxf"
                                bStatus = gActiveCAD.LoadDXF(sFullFilePath)
                            Case ".grd"
                                ' Answering Yes (2) loads the file and then calls
                                ' NonOverlapSymbols(1); No loads it unchanged.
                                sMsg = "Explode graded nest?"
                                iResponse = CustomBox(sMsg, 2)

                                If iResponse = 2 Then
                                    bStatus = gActiveCAD.LoadLAS(sFullFilePath)
                                    gActiveCAD.NonOverlapSymbols(1)
                                Else
                                    bStatus = gActiveCAD.LoadLAS(sFullFilePath)
                                End If

                            Case Else
                                bStatus = gActiveCAD.LoadLAS(sFullFilePath)
                        End Select

                        ' A freshly opened drawing starts with no unsaved changes.
                        gbDrawingHasChanged = False

                    Else

                        'Do not have to clear anything, so just load the file.
                        Select Case udtGlobal.FileExt
                            Case ".bmp", ".jpg", ".jpeg", ".png"
                                gActiveCAD.SetBitmapPixelsPerInch(10)
                                bStatus = gActiveCAD.AddBitmapEntity(sFullFilePath)
                                If bStatus Then

                                    bStatus = gActiveCAD.Last(lHandle)
                                    bStatus = gActiveCAD.SetSelected(lHandle, True)
                                    If bStatus Then gActiveCAD.SetLayer(lHandle, 89)
                                    gActiveCAD.DeSelectAll()
                                    gActiveCAD.RedrawTool()

                                End If
                            Case ".dxf"
                                bStatus = gActiveCAD.LoadDXF(sFullFilePath)
                            Case ".grd"
                                sMsg = "Explode graded nest?"
                                iResponse = CustomBox(sMsg, 2)

                                If iResponse = 2 Then
                                    bStatus = gActiveCAD.LoadLAS(sFullFilePath)
                                    gActiveCAD.NonOverlapSymbols(1)
                                Else
                                    bStatus = gActiveCAD.LoadLAS(sFullFilePath)
                                End If

                            Case Else
                                bStatus = gActiveCAD.LoadLAS(sFullFilePath)
                        End Select

                        gbDrawingHasChanged = False

                    End If

                    frmEditor.sbDrawingName.Caption = "Drawing Name: " & gsDrawingName

                    'Add the file to recent files list
                    Select Case udtGlobal.FileExt
                        ' Images and DXF files are kept out of the recent list; every other type
                        ' is written to it.
                        Case ".bmp", ".jpg", ".jpeg", ".png", ".dxf"
                        Case Else
                            Call GetRecentFiles()
                            Call WriteRecentFiles(sFullFilePath)
                    End Select

                ' Merge mode places the new content beside the existing drawing instead of
                ' replacing it.
                Case 2084

                    'Clear if there is something on screen
                    If Not gActiveCAD.IsDrawingEmpty Then

                        bStatus = gActiveCAD.SelectAll

                        gActiveCAD.ZoomSelectedTool()
                        ' GetCurrentZoomBP fills a and b from the view zoomed to all selected
                        ' entities. The insertion point c takes b's X plus 1 and a's Y, so for a =
                        ' (0, 0) and b = (10, 5), c is (11, 0). On an empty drawing c keeps its
                        ' initial value.
                        Call GetCurrentZoomBP(a, b)

                        'Plot in the blank space
                        b.X = b.X + 1

                        c.X = b.X
                        c.Y = a.Y

                    End If

                    Select Case udtGlobal.FileExt
                        Case ".bmp", ".jpg", ".jpeg", ".png"

                            gActiveCAD.SetBitmapPixelsPerInch(10)
                            bStatus = gActiveCAD.AddBitmapEntity(sFullFilePath, c.X, c.Y)
                            If bStatus Then

                                bStatus = gActiveCAD.Last(lHandle)
                                bStatus = gActiveCAD.SetSelected(lHandle, True)
                                If bStatus Then gActiveCAD.SetLayer(lHandle, 89)
                                gActiveCAD.DeSelectAll()
                                gActiveCAD.RedrawTool()

                            End If

                        ' Every non-image file, including LAS types, is merged through
                        ' MergeDXFWithPoint at c.
                        Case Else

                            gActiveCAD.MergeDXFWithPoint(sFullFilePath, c.X, c.Y)

                    End Select
                    ' A merge changes the existing drawing, so it is flagged as changed.
                    gbDrawingHasChanged = True

            End Select

            'Save for undo
            giUndoLevel = 0

            ' The undo history restarts from the loaded drawing. Temp files are removed, then the
            ' drawing is saved as gsUndoPath followed by level 0 and ".pat".
            Call KillTempFiles()

            sFileName = gsUndoPath & giUndoLevel & ".pat"

            bStatus = gActiveCAD.SaveLAS(sFileName)

            ' Reset so the next dialog defaults to open mode unless a tool value is set first.
            glCurrUserTool = 0

            bStatus = gActiveCAD.DeSelectAll()

            gActiveCAD.ZoomAllTool()

            Call UpdateTDRSettings()
            Call AutoSaveTDR()

            'Reset literally everything
            bRecentFile = False
            bBackUpFile = False
            ' Both source flags are cleared before the form is disposed.
            Me.Dispose()

        Catch ex As Exception

            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

End Class
