' Runs the screen where a layout is assembled from styles: the user picks a layout type, filters
' and clicks styles in a tree, selects pattern pieces (plus clients or size quantities for some
' types), and adds each style to the layout. The shared udtLayout, udtStyle, udtPatterns and
' udtSizeRange records and the global per-style arrays carry the choices, indexed by the slot
' number kept in udtLayout.StyleCount. The bIsLoading flag stops the change handlers from
' reloading lists while the code itself is setting control values. Clicking a style node calls
' OpenStyle, which fills the pattern and size lists and draws the style. Next checks the name and
' style count before handing over to the material setup form.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors

Public Class frmLayoutSetup
    ''' <summary>
    ''' Message text reused by every prompt on this form before it is passed to CustomBox.
    ''' </summary>
    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' Starts True so that handlers raised while the form is built do nothing until Load's Finally
    ''' block clears it.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    ''' <summary>
    ''' Set to "Base", "Client" or "Graded" by the layout type combo.
    ''' </summary>
    Dim sLayoutType As String = ""
    Dim bLayoutSaved As Boolean = False

    ''' <summary>
    ''' Puts the shared records into a base layout with "All" filters, fills the combos and style
    ''' tree, and sizes the per-style arrays. Because bIsLoading stays True throughout, setting
    ''' combo text here does not run the SelectedIndexChanged handlers that would reload the tree.
    ''' </summary>
    Private Sub frmLayoutSetup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try

            bIsLoading = True

            ' CAD1 becomes the active drawing control, which OpenStyle later reaches through
            ' gActiveCAD.
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gActiveCAD = CAD1

            udtLayout.LayoutType = BASE_OPTION
            udtLayout.LayoutEditFlag = False

            udtShow.ShowGarmentType = "All"
            udtShow.ShowSeason = "All"
            udtShow.ShowView = SHOW_BY_ALL

            ' Any body type other than the men or child options is shown as Women.
            Select Case udtGlobal.BodyType
                Case MEN_OPTION
                    Me.cboShowBodyType.Text = "Men"
                Case CHILD_OPTION
                    Me.cboShowBodyType.Text = "Children"
                Case Else
                    Me.cboShowBodyType.Text = "Women"
            End Select

            udtShow.ShowBodyType = udtGlobal.BodyType
            Me.cboShowGarment.Text = "All"
            Me.cboShowSeason.Text = "All"

            LoadLayoutSetupControlArrays()
            LoadShowGarmentTypeCombo()
            LoadShowSeasonCombo()
            LoadShowViewCombo()
            LoadLayoutSetupListbox()

            ' ReDim to 100 gives indexes 0 to 100, so a layout holds up to 101 style slots.
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.SizesList(100)
            udtLayout.StyleCount = 0

            ' The tree's expand state follows the saved StylesExpand setting, and the checkbox is
            ' synced to the same value.
            chkExpand.Checked = udtShow.StylesExpand

            If udtShow.StylesExpand = False Then
                tvStyles.CollapseAll()
            ElseIf udtShow.StylesExpand = True Then
                tvStyles.ExpandAll()
            End If

            udtLayout.MaterialGroup = ""
            udtLayout.MaterialName = ""
            udtLayout.SpreadType = ""
            udtLayout.StripePlaid = ""
            udtLayout.Notes = ""
            udtLayout.Upgraded = False

        Catch ex As Exception

            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally

            ' Runs even after an error, so the handlers are always enabled once loading ends.
            bIsLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Refits the drawing to the control on each resize, but skips this while the main window is
    ''' minimized.
    ''' </summary>
    Private Sub CAD1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles CAD1.Resize
        If frmMain.WindowState <> FormWindowState.Minimized Then
            CAD1.ZoomAllTool()
        End If
    End Sub

    ''' <summary>
    ''' Disposes this form before ShowForm opens the form named in gsFormFlag.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ' ///////////////////////////////////////////////////////////////////
    ' CONTROLS
    ' ///////////////////////////////////////////////////////////////////

    Private Sub OpenStyle()

        Dim i As Integer
        Dim sFileSpec As String

        Try

            If bIsLoading = False Then

                CAD1.ClearDrawing()
                CAD1.RedrawTool()
                lvwSizes.Items.Clear()
                lstPatterns.Items.Clear()
                ' NumPieces is reset before loading, so if no style is set the piece list stays
                ' empty.
                udtPatterns.NumPieces = 0

                If udtStyle.StyleNum <> "" Then

                    LoadStyleRecord()
                    LoadPatternRecord()
                    btnNext.Enabled = True

                    For i = 0 To udtPatterns.NumPieces - 1
                        lstPatterns.Items.Add(udtPatterns.PieceNames(i).ToUpper)
                    Next i

                    lstPatterns.SelectedIndex = -1

                End If

                If udtLayout.LayoutType = GRADED_OPTION Then

                    udtSizeRange.SizeRangeName = udtStyle.SizeRange

                    If udtStyle.SizeRange <> "" Then

                        Call LoadSizeRangeRecord()
                        lvwSizes.Items.Clear()

                        For i = 0 To udtSizeRange.SizeCount - 1
                            Dim t As New ListViewItem With {
                                .Text = "Size " & udtSizeRange.Sizes(i)
                                }
                            t.SubItems.Add("0")
                            lvwSizes.Items.Add(t)
                        Next i

                    End If

                End If

                ' Pattern type 1 selects the folder GetPatternFilePath puts into gsFilePath for
                ' the drawing file.
                udtGlobal.PatternType = 1
                GetPatternFilePath()
                sFileSpec = gsFilePath & udtStyle.StyleNum & gsFileExt

                With gActiveCAD
                    .SetAutoFocus(False)
                    .ShowScrollBars(False)
                    .SetConstructionPoint(False)
                    .InterceptCommand(True)
                    .SetPreviewMode(True)
                    .ClearDrawing()
                    .RedrawTool()
                    .LoadLAS(sFileSpec)
                    .PurgeErased()
                    .ZoomAllTool()
                End With

            End If

        Catch ex As Exception

            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Lists the files in the pattern folder for type 5 whose names contain the current style
    ''' number anywhere, matched without regard to case.
    ''' </summary>
    Private Sub GetClientFiles()

        Dim sFiles() As String
        Dim sFile As String
        Dim lFilePos As Integer
        Dim sFileName As String

        Try

            udtGlobal.PatternType = 5
            GetPatternFilePath()

            ' GetFiles returns full paths, so FileInfo is used below to compare only the file
            ' name.
            sFiles = System.IO.Directory.GetFiles(gsFilePath)
            lstClients.Items.Clear()

            For Each sFile In sFiles
                Dim sZipFile As New System.IO.FileInfo(sFile)
                lFilePos = InStr(1, sZipFile.Name, udtStyle.StyleNum, vbTextCompare)
                ' InStr returns 0 when the style number is absent, which the If treats as False.
                If lFilePos Then
                    ' Drops the last four characters of the name; for example a 14-character name
                    ' keeps its first 10.
                    sFileName = Mid(sZipFile.Name, 1, Len(sZipFile.Name) - 4)
                    lstClients.Items.Add(sFileName, 6)
                End If
            Next sFile

            ' Clears any client chosen for the previous style so none stays selected.
            udtStyle.ClientName = ""
            lstClients.SelectedIndex = -1

        Catch ex As Exception

            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Makes the clicked node's Tag the current style and opens it, then loads client files or
    ''' enables the quantity button according to the layout type. Nodes whose Tag is empty leave the
    ''' style unset and nothing is opened.
    ''' </summary>
    Private Sub tvStyles_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvStyles.NodeMouseClick

        Try

            If bIsLoading = False Then

                udtStyle.StyleNum = ""
                ' A node with no Tag throws here, and the Catch block reports it.
                udtStyle.StyleNum = e.Node.Tag.ToString

                If udtStyle.StyleNum <> "" Then

                    OpenStyle()

                    If udtLayout.LayoutType = CLIENT_OPTION Then
                        udtGlobal.PatternType = 5
                        GetClientFiles()
                    ElseIf udtLayout.LayoutType = GRADED_OPTION Then
                        btnSetQty.Enabled = True
                    End If

                    ' Unchecking raises CheckedChanged, and that handler clears every pattern
                    ' selection whenever the form is not loading. The loop below also clears them
                    ' so the new style starts with no pattern selected.
                    chkSelectAll.Checked = False

                    For i As Integer = 0 To lstPatterns.Items.Count - 1 Step 1
                        lstPatterns.SetSelected(i, False)
                    Next

                End If

            End If

        Catch ex As Exception

            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Requires a layout name that has no existing record and at least one added style, then
    ''' replaces spaces in the name with underscores and opens the material setup form. Each failed
    ''' check shows a message and leaves this form open.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.ItemClick

        Try

            If txtLayoutName.Text <> "" Then udtLayout.Name = txtLayoutName.Text
            ' The date, Upgraded and LayoutActive values are set before validation, so they change
            ' even when a check fails.
            udtLayout.DateSaved = Today.ToShortDateString
            udtLayout.Upgraded = False
            udtLayout.LayoutActive = True

            If udtLayout.Name = "" Then

                sMsg = "Please enter the layout name."
                CustomBox(sMsg, 1)
                txtLayoutName.Focus()
                Exit Sub

            ElseIf CheckForLayoutRecord() = True Then

                sMsg = "Layout name already exists.  Please enter a new layout name."
                CustomBox(sMsg, 1)
                txtLayoutName.Focus()
                Exit Sub

            Else

                udtLayout.Name = ReplaceSpace(udtLayout.Name, "_")

                If udtLayout.StyleCount < 1 Then

                    sMsg = "Please select at least one style."
                    CustomBox(sMsg, 1)
                    Exit Sub

                Else

                    ' This form is disposed before the next one is shown, so its controls are gone
                    ' once the material setup form opens.
                    Me.Dispose()
                    frmMaterialSetup.MdiParent = frmMain
                    frmMaterialSetup.Show()

                End If

            End If

        Catch ex As Exception

            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Copies the current style's selections into the slot at StyleCount: one selected flag per
    ''' pattern piece, the selected clients for client layouts, or the quantity per size for graded
    ''' layouts. It then adds the style to the selected list and the layout arrays, advances
    ''' StyleCount, and clears the view for the next style. Each missing selection shows a message
    ''' and stops.
    ''' </summary>
    Private Sub btnAdd_ItemClick(sender As Object, e As EventArgs) Handles btnAdd.ItemClick

        Dim bValueFound As Boolean = False
        ' The number of slots used so far, deleted ones included, is also the slot this style takes
        ' in every per-style array. For example, with 2 slots used the rows at index 2 are written
        ' and StyleCount becomes 3.
        Dim iLayoutCounter As Integer = udtLayout.StyleCount
        Dim iModule As Integer = 0
        Dim iClientCount As Integer = lstClients.SelectedItems.Count
        Dim iPatternCount As Integer = lstPatterns.SelectedItems.Count
        Dim iImage As Integer = 0
        Dim bSizesFound As Boolean = False

        Try

            Select Case udtLayout.LayoutType

                ' The module number is stored in ModuleList, and the image index picks the icon
                ' shown in the selected-styles list.
                Case Is = BASE_OPTION
                    iModule = 1
                    iImage = 2
                Case Is = CLIENT_OPTION
                    iModule = 5
                    iImage = 3
                Case Is = GRADED_OPTION
                    iModule = 4
                    iImage = 4
            End Select

            If iPatternCount = 0 Then

                sMsg = "Please select at least one pattern."
                CustomBox(sMsg, 1)
                Exit Sub

            Else

                Dim i As Integer
                Dim sSizeQty As String

                ' Assign pattern names to the list
                For i = 0 To udtPatterns.NumPieces - 1
                    ' The flag for each piece is its selected state, so unselected pieces are
                    ' stored as False rather than skipped.
                    gbPatternList(iLayoutCounter, i) = lstPatterns.GetSelected(i)
                Next i

                giPatternCount(iLayoutCounter) = udtPatterns.NumPieces

                If iModule = 5 Then

                    If iClientCount = 0 Then

                        sMsg = "Please select at least one client."
                        CustomBox(sMsg, 1)
                        Exit Sub

                    Else

                        ' Assign client names to the list
                        For i = 0 To iClientCount - 1
                            gsClientList(iLayoutCounter, i) = lstClients.SelectedItems(i).ToString
                        Next i

                        giClientCount(iLayoutCounter, iLayoutCounter) = iClientCount

                    End If

                End If

                If iModule = 4 Then

                    ' At least one size row must have a quantity other than "0"; for example rows
                    ' "0","2","0" pass.
                    For i = 0 To lvwSizes.Items.Count - 1
                        sSizeQty = lvwSizes.Items(i).SubItems(1).Text
                        If sSizeQty <> "0" Then
                            bSizesFound = True
                            Exit For
                        End If
                    Next

                    If bSizesFound = False Then

                        sMsg = "Please select at least one size"
                        CustomBox(sMsg, 1)
                        Exit Sub

                    Else

                        For i = 0 To lvwSizes.Items.Count - 1
                            sSizeQty = lvwSizes.Items(i).SubItems(1).Text
                            ' CInt converts each quantity text, so a row that is not numeric
                            ' throws and the Catch block reports it.
                            giSizesQty(iLayoutCounter, i) = CInt(sSizeQty)
                        Next

                        giSizesCount(iLayoutCounter) = udtSizeRange.SizeCount

                    End If

                End If

                ' Put style number and module in the style array
                If udtStyle.StyleNum <> "" Then

                    ' With no earlier slots there is nothing to compare, so the style is added
                    ' directly.
                    If iLayoutCounter > 0 Then

                        For i = 0 To lstSelectedStyles.Items.Count - 1 Step 1
                            If udtStyle.StyleNum = lstSelectedStyles.Items(i).ToString Then
                                bValueFound = True
                            End If
                        Next i

                        If bValueFound = False Then
                            lstSelectedStyles.Items.Add(udtStyle.StyleNum, iImage)
                            udtLayout.StylesList(iLayoutCounter) = udtStyle.StyleNum
                            udtLayout.ModuleList(iLayoutCounter) = iModule
                            If iModule = 4 Then udtLayout.SizesList(iLayoutCounter) = udtStyle.SizeRange
                        End If

                    Else

                        lstSelectedStyles.Items.Add(udtStyle.StyleNum, iImage)
                        udtLayout.StylesList(iLayoutCounter) = udtStyle.StyleNum
                        udtLayout.ModuleList(iLayoutCounter) = iModule
                        If iModule = 4 Then udtLayout.SizesList(iLayoutCounter) = udtStyle.SizeRange

                    End If

                End If

                ' When the style is already in the list the counter is not advanced, so the next
                ' add writes into the same slot again.
                If bValueFound = False Then udtLayout.StyleCount = iLayoutCounter + 1

                udtStyle.StyleNum = ""
                lstSelectedStyles.SelectedIndex = -1
                ' Unchecking while not loading also runs chkSelectAll_Click, which clears the
                ' selections before the pattern list is emptied.
                chkSelectAll.Checked = False

                CAD1.ClearDrawing()
                CAD1.RedrawTool()

                udtPatterns.NumPieces = 0
                lvwSizes.Items.Clear()
                lstPatterns.Items.Clear()
                lstClients.Items.Clear()
                bLayoutSaved = False

            End If

        Catch ex As Exception

            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, the selected style is marked "Deleted" in StylesList rather than
    ''' removed, so the slot numbers used by the other per-style arrays still line up. Once the list
    ''' is empty, the layout and client arrays are rebuilt empty and StyleCount returns to 0.
    ''' </summary>
    Private Sub btnDelete_ItemClick(sender As Object, e As EventArgs) Handles btnDelete.ItemClick

        Try

            ' Style has been selected
            If lstSelectedStyles.SelectedItems.Count > 0 Then

                ' Make sure that the user wants to delete the style
                sMsg = "Deleted selected style from the layout?"
                iResponse = CustomBox(sMsg, 2)

                ' The style is deleted only when CustomBox returns 2.
                If iResponse = 2 Then

                    udtLayout.StylesList(Array.IndexOf(udtLayout.StylesList, lstSelectedStyles.SelectedItem.ToString)) = "Deleted"
                    lstSelectedStyles.Items.Remove(lstSelectedStyles.SelectedItem)

                End If

            End If

            If lstSelectedStyles.Items.Count = 0 Then

                ReDim udtLayout.StylesList(100)
                ReDim udtLayout.ModuleList(100)
                ReDim udtLayout.SizesList(100)
                ReDim gsClientList(100, 100)
                ReDim giClientCount(100, 100)
                udtLayout.StyleCount = 0

            End If

        Catch ex As Exception

            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub btnSetQty_Click(sender As Object, e As EventArgs) Handles btnSetQty.ItemClick
        frmSizeQty.ShowDialog()
    End Sub

    ''' <summary>
    ''' Switches the layout type and reloads the style tree with the list for that type, showing the
    ''' sizes group only for graded layouts and the clients group only for client layouts.
    ''' </summary>
    Private Sub cboLayoutType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLayoutType.SelectedIndexChanged

        Try

            ' The combo index is stored as the type, so the item order must match the BASE_OPTION,
            ' CLIENT_OPTION and GRADED_OPTION values for the Select Case below to match.
            udtLayout.LayoutType = cboLayoutType.SelectedIndex
            ' Set while the tree and lists are rebuilt so the change handlers do not act on the
            ' cleared controls.
            bIsLoading = True
            bLayoutSaved = False

            udtStyle.StyleNum = ""
            CAD1.ClearDrawing()
            CAD1.RedrawTool()
            btnSetQty.Enabled = False

            tvStyles.Nodes.Clear()
            lstPatterns.Items.Clear()

            Select Case udtLayout.LayoutType

                Case Is = BASE_OPTION
                    sLayoutType = "Base"
                    udtGlobal.PatternType = 1
                    grpSizes.Visible = False
                    grpClients.Visible = False
                    lstClients.Items.Clear()
                    lstClients.SelectedIndex = -1
                    udtStyle.ClientName = ""
                    LoadLayoutSetupListbox()

                Case Is = CLIENT_OPTION
                    sLayoutType = "Client"
                    udtGlobal.PatternType = 5
                    grpSizes.Visible = False
                    grpClients.Visible = True
                    udtStyle.ClientName = ""
                    lstClients.SelectedIndex = -1
                    LoadLayoutSetupClientListbox()

                Case Is = GRADED_OPTION
                    sLayoutType = "Graded"
                    udtGlobal.PatternType = 4
                    grpSizes.Visible = True
                    grpClients.Visible = False
                    lstClients.Items.Clear()
                    udtStyle.ClientName = ""
                    LoadLayoutSetupGradedListbox()

            End Select

            tvStyles.Enabled = True
            bIsLoading = False

        Catch ex As Exception

            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub LoadShowViewCombo()

        Me.cboShowView.Properties.Items.Add("Show All Active Styles")
        Me.cboShowView.Properties.Items.Add("Show Date Range")
        Me.cboShowView.Text = "Show All Active Styles"

    End Sub

    ''' <summary>
    ''' A new body type is also made the global one, the garment combo is reloaded for it, and the
    ''' current style and drawing are cleared.
    ''' </summary>
    Private Sub cboShowBodyType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged

        If bIsLoading = False Then

            udtShow.ShowBodyType = Me.cboShowBodyType.SelectedIndex
            udtGlobal.BodyType = udtShow.ShowBodyType

            Me.lstPatterns.Items.Clear()

            CAD1.ClearDrawing()
            CAD1.RedrawTool()

            LoadShowGarmentTypeCombo()
            LoadLayoutSetupListbox()

            udtStyle.StyleNum = ""
            bLayoutSaved = False

        End If

    End Sub


    Private Sub cboShowGarment_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowGarment.SelectedIndexChanged

        If bIsLoading = False Then
            udtShow.ShowGarmentType = Me.cboShowGarment.Text
            LoadLayoutSetupListbox()
        End If

    End Sub

    Private Sub cboShowSeason_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowSeason.SelectedIndexChanged

        If bIsLoading = False Then
            udtShow.ShowSeason = Me.cboShowSeason.Text
            LoadLayoutSetupListbox()
        End If

    End Sub

    ''' <summary>
    ''' The date-range view opens the filter dialog instead of reloading here; any other view
    ''' reloads the tree directly.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If bIsLoading = False Then

            udtShow.ShowView = Me.cboShowView.SelectedIndex

            Select Case udtShow.ShowView
                Case Is = SHOW_BY_DATE
                    frmFilter.ShowDialog()
                Case Else
                    LoadLayoutSetupListbox()
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Sets every pattern piece to the checkbox state, including when code unchecks it outside
    ''' loading.
    ''' </summary>
    Private Sub chkSelectAll_Click(sender As Object, e As EventArgs) Handles chkSelectAll.CheckedChanged

        If bIsLoading = False Then
            For i As Integer = 0 To lstPatterns.Items.Count - 1 Step 1
                lstPatterns.SetSelected(i, chkSelectAll.Checked)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs even while loading, so setting the checkbox in Load expands or collapses the tree as
    ''' well.
    ''' </summary>
    Private Sub chkExpand_Click(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        Select Case chkExpand.Checked

            Case Is = True
                tvStyles.ExpandAll()

            Case Is = False
                tvStyles.CollapseAll()

        End Select

    End Sub

End Class
