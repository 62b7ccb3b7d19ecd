' Lets the user browse styles in a tree filtered by body type, garment, season and view, preview
' the chosen style's pattern file in the form's own CAD control, and then open it into the main
' drawing held in gActiveCAD. The bIsLoading flag stops the event handlers from reloading while
' controls are being filled in code. iPatternType is set by the pattern type option buttons, and
' it decides three things: which list loader runs, which code goes into udtGlobal.PatternType
' before GetPatternFilePath sets gsFilePath, and whether the file name comes from the style number
' or the client name. Opening disposes the form first, then loads or merges the file and saves a
' fresh undo level 0.
Imports CADEngine.NET

Public Class frmPatternViewer
    ''' <summary>
    ''' Preview control for this form only, set to CAD1 in Load. Opening a pattern works on
    ''' gActiveCAD instead.
    ''' </summary>
    Private gCAD As CADControl
    Private sMsg As String
    ''' <summary>
    ''' Holds the result of CustomBox. The code treats 2 as the confirming answer.
    ''' </summary>
    Private iResponse As Integer = 0
    ''' <summary>
    ''' Starts True so that change events raised before Load finishes do nothing. Each handler tests
    ''' it before acting.
    ''' </summary>
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' Set from the Tag of the pattern type option that was clicked, and compared with ePType
    ''' throughout the form.
    ''' </summary>
    Private iPatternType As Integer = ePType.bPatterns
    ''' <summary>
    ''' RootNode and Nodx are reused by SetPatternTree for every piece it adds.
    ''' </summary>
    Private Nodx As TreeNode
    Private RootNode As TreeNode
    Private sBodySide As String

    ''' <summary>
    ''' The filter defaults are set before the arrays and the style list load, so the first tree is
    ''' built with "All". Combo text set here raises no reloads because bIsLoading is still True.
    ''' </summary>
    Private Sub frmPatternSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            gCAD = CAD1

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            udtShow.ShowGarmentType = "All"
            udtShow.ShowSeason = "All"
            udtShow.ShowView = StylesView.ActiveStyles

            LoadPatternSetupArrays()
            LoadPatternViewerListbox()
            LoadShowGarmentTypeCombo()
            LoadShowSeasonCombo()
            LoadShowViewCombo()

            ' Any body type other than men or children shows as Women.
            Select Case udtGlobal.BodyType
                Case BodyType.bMen
                    cboShowBodyType.Text = "Men"
                Case BodyType.bChildren
                    cboShowBodyType.Text = "Children"
                Case Else
                    cboShowBodyType.Text = "Women"
            End Select

            cboShowGarment.Text = "All"
            cboShowSeason.Text = "All"

            chkExpand.Checked = udtShow.StylesExpand
            Select Case udtShow.StylesExpand
                Case False
                    tvStyles.CollapseAll()
                Case True
                    tvStyles.ExpandAll()
            End Select
            ' Runs after the expand state is applied, so the sort covers the finished tree.
            tvStyles.Sort()


        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Clears the flag even after an error, so the handlers work afterwards.
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' The order of these items matters. cboShowView_SelectedIndexChanged stores SelectedIndex as
    ''' udtShow.ShowView and compares it with StylesView.DateRange.
    ''' </summary>
    Private Sub LoadShowViewCombo()
        cboShowView.Properties.Items.Add("Show All Active Styles")
        cboShowView.Properties.Items.Add("Show Date Range")
        cboShowView.Text = "Show All Active Styles"
    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        ' Closes the form without touching the main drawing.
        Me.Dispose()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    Private Sub btnOpen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpen.ItemClick
        Dim sFile As String = String.Empty
        Dim bSuccess As Boolean
        Dim LowerLeft As Point2d
        Dim UpperRight As Point2d
        Dim IpI As Point2d

        Try
            ' The client name is read before Dispose, because the list control is gone after it.
            Dim sClient As String = lstClients.Text
            ' The form is disposed before any file work. From here on only globals, gActiveCAD and
            ' this object's fields are used.
            Me.Dispose()

            ' There are three paths: a non-empty drawing that the user agrees to clear, a
            ' non-empty drawing the file is merged into, and an empty drawing that simply loads.
            If gActiveCAD.IsDrawingEmpty = False Then
                sMsg = "Clear the drawing screen before opening file?"
                iResponse = CustomBox(sMsg, 2)

                ' Any answer other than 2 keeps the current drawing and merges the file beside it
                ' (see the Else branch).
                If iResponse = 2 Then
                    gActiveCAD.ClearDrawing()
                    gActiveCAD.RedrawTool()

                    Select Case iPatternType
                        Case ePType.bPatterns
                            udtGlobal.PatternType = 1
                            GetPatternFilePath()
                            sFile = gsFilePath & udtStyle.StyleNum & gsFileExt
                            If System.IO.File.Exists(sFile) = True Then
                                bSuccess = gActiveCAD.LoadLAS(sFile)
                            End If
                        Case ePType.bClients
                            udtGlobal.PatternType = 5
                            GetPatternFilePath()
                            sFile = gsFilePath & sClient & gsFileExt
                            If System.IO.File.Exists(sFile) = True Then
                                bSuccess = gActiveCAD.LoadLAS(sFile)
                            End If
                        Case ePType.bGraded
                            udtGlobal.PatternType = 4
                            GetPatternFilePath()
                            sFile = gsFilePath & udtStyle.StyleNum & gsFileExt

                            ' CGR grading is checked before MGR. GradeMethod is set and a rule
                            ' table loaded only when that method's grading is done. The rule table
                            ' and size range must be in place before ExplodeGradeNest reads
                            ' udtRuleTable.
                            If udtStyle.CGRGradeMethod = True Then
                                If udtStyle.CGRGradingDone = True Then
                                    udtStyle.GradeMethod = 2
                                    LoadCGRRuleTable()
                                End If
                            ElseIf udtStyle.MGRGradeMethod = True Then
                                If udtStyle.MGRGradingDone = True Then
                                    udtStyle.GradeMethod = 1
                                    LoadMGRRuleTable()
                                End If
                            End If

                            LoadSizeRangeRecord()

                            ' The file is loaded before ExplodeGradeNest runs, because exploding
                            ' selects named symbols in the drawing that was just loaded.
                            sMsg = "Explode graded nest?"
                            iResponse = CustomBox(sMsg, 2)
                            If iResponse = 2 Then
                                If System.IO.File.Exists(sFile) = True Then
                                    bSuccess = gActiveCAD.LoadLAS(sFile)
                                End If
                                ExplodeGradeNest()
                            Else
                                If System.IO.File.Exists(sFile) = True Then
                                    bSuccess = gActiveCAD.LoadLAS(sFile)
                                End If
                            End If
                    End Select

                    ' The drawing now matches the file on disk.
                    gbDrawingHasChanged = False

                Else
                    'has changed existing drawing
                    Select Case iPatternType
                        Case ePType.bPatterns
                            udtGlobal.PatternType = 1
                            GetPatternFilePath()
                            sFile = gsFilePath & udtStyle.StyleNum & gsFileExt
                        Case ePType.bClients
                            udtGlobal.PatternType = 5
                            GetPatternFilePath()
                            sFile = gsFilePath & sClient & gsFileExt
                        Case ePType.bGraded
                            udtGlobal.PatternType = 4
                            GetPatternFilePath()
                            sFile = gsFilePath & udtStyle.StyleNum & gsFileExt
                    End Select
                    ' The whole drawing is selected and zoomed to find its extents. The file is
                    ' then merged one unit to the right of the right edge. For example, a right
                    ' edge at X=10 puts the merge at X=11.
                    bSuccess = gActiveCAD.SelectAll
                    gActiveCAD.ZoomSelectedTool()
                    GetCurrentZoomBP(LowerLeft, UpperRight)
                    UpperRight.X = UpperRight.X + 1
                    IpI.X = UpperRight.X
                    gActiveCAD.MergeDXFWithPoint(sFile, IpI.X, IpI.Y)
                    ' Merged content has not been saved, so the drawing counts as changed.
                    gbDrawingHasChanged = True
                End If
            Else
                Select Case iPatternType
                    Case ePType.bPatterns
                        udtGlobal.PatternType = 1
                        GetPatternFilePath()
                        sFile = gsFilePath & udtStyle.StyleNum & gsFileExt
                        bSuccess = gActiveCAD.LoadLAS(sFile)
                    Case ePType.bClients
                        udtGlobal.PatternType = 5
                        GetPatternFilePath()
                        sFile = gsFilePath & sClient & gsFileExt
                        bSuccess = gActiveCAD.LoadLAS(sFile)
                    Case ePType.bGraded
                        udtGlobal.PatternType = 4
                        GetPatternFilePath()
                        sFile = gsFilePath & udtStyle.StyleNum & gsFileExt

                        If udtStyle.CGRGradeMethod = True Then
                            If udtStyle.CGRGradingDone = True Then
                                udtStyle.GradeMethod = 2
                                LoadCGRRuleTable()
                            End If
                        ElseIf udtStyle.MGRGradeMethod = True Then
                            If udtStyle.MGRGradingDone = True Then
                                udtStyle.GradeMethod = 1
                                LoadMGRRuleTable()
                            End If
                        End If

                        LoadSizeRangeRecord()

                        sMsg = "Explode graded nest?"
                        iResponse = CustomBox(sMsg, 2)
                        If iResponse = 2 Then
                            bSuccess = gActiveCAD.LoadLAS(sFile)
                            ExplodeGradeNest()
                        Else
                            bSuccess = gActiveCAD.LoadLAS(sFile)
                        End If
                End Select

                gbDrawingHasChanged = False

            End If

            ' Every path ends here. The undo history is reset and the new drawing is saved as
            ' level 0, at gsUndoPath & "0.pat".
            giUndoLevel = 0
            KillTempFiles()
            sFile = gsUndoPath & giUndoLevel & ".pat"
            bSuccess = gActiveCAD.SaveLAS(sFile)

            ' The select tool becomes active, nothing stays selected, and the view fits the whole
            ' drawing.
            glCurrUserTool = Tools.eSelect
            bSuccess = gActiveCAD.DeSelectAll
            gActiveCAD.ZoomAllTool()
            UpdateSettings()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Lays out a loaded graded nest by moving each piece/size symbol in turn to the right of
    ''' everything already in the drawing. The symbol name is the piece name joined to the size, so
    ''' piece "FRONT" with size "10" gives "FRONT10". The extents are measured again on each pass,
    ''' so each symbol lands 1.5 units right of the last one, at Y=0, and the symbols form a row
    ''' from left to right.
    ''' </summary>
    Private Sub ExplodeGradeNest()
        Dim bSuccess As Boolean
        Dim lEntity As Long = 0
        Dim sLName As String
        Dim iPiece As Integer
        Dim iSize As Integer
        Dim OutPoint As Point2d
        Dim LowerLeft As Point2d
        Dim UpperRight As Point2d
        Dim IpI As Point2d

        For iPiece = 0 To udtPatterns.NumPieces - 1
            For iSize = 0 To udtRuleTable.SizeCount - 1
                sLName = udtPatterns.PieceNames(iPiece) & udtRuleTable.Sizes(iSize)
                bSuccess = gActiveCAD.SelectAll
                gActiveCAD.ZoomSelectedTool()
                GetCurrentZoomBP(LowerLeft, UpperRight)
                UpperRight.X = UpperRight.X + 1.5
                IpI.X = UpperRight.X
                IpI.Y = 0
                ' Clears the select-all used for measuring, so only the named symbol gets moved.
                bSuccess = gActiveCAD.DeSelectAll
                gActiveCAD.SelectSymbolsByName(sLName)
                ' The first point of the first selected entity is the reference point. Moving from
                ' it to IpI places that point at the new spot.
                bSuccess = gActiveCAD.FirstSelected(lEntity)
                gActiveCAD.GetPoint(lEntity, 0, OutPoint.X, OutPoint.Y)
                ' When no symbol matches the name, nothing is moved.
                If gActiveCAD.IsAnythingSelected Then
                    gActiveCAD.MoveSelected(OutPoint.X, OutPoint.Y, IpI.X, IpI.Y)
                End If
                bSuccess = gActiveCAD.DeSelectAll
            Next
        Next
        gActiveCAD.ZoomAllTool()
    End Sub


    ''' <summary>
    ''' Rebuilds the piece tree for udtStyle.StyleNum and loads that style's file into the preview
    ''' control. It does nothing while bIsLoading is set.
    ''' </summary>
    Private Sub OpenStyle()

        Try
            If bIsLoading = False Then
                gCAD.ClearDrawing()
                gCAD.RedrawTool()

                tvPatterns.Nodes.Clear()
                ' Resets the piece count, so the tree stays empty when no style is set.
                udtPatterns.NumPieces = 0

                If udtStyle.StyleNum <> String.Empty Then
                    LoadStyleRecord()
                    LoadPatternRecord()
                    tvPatterns.Nodes.Clear()
                    ' Adds one root node per piece, with its detail children.
                    For i = 0 To udtPatterns.NumPieces - 1
                        SetPatternTree(i)
                    Next
                    If tvPatterns.Nodes.Count > 0 Then tvPatterns.SelectedNode = tvPatterns.Nodes(0)
                End If

                Dim sFile As String
                Select Case iPatternType
                    ' The preview uses PatternType 1 for both patterns and clients, so it shows
                    ' the base style file. The client file is picked later from lstClients.
                    Case ePType.bPatterns, ePType.bClients
                        udtGlobal.PatternType = 1
                        GetPatternFilePath()
                    Case ePType.bGraded
                        udtGlobal.PatternType = 4
                        GetPatternFilePath()
                End Select
                sFile = gsFilePath & udtStyle.StyleNum & gsFileExt

                ' Sets up the control for read-only preview before the drawing is cleared and
                ' loaded.
                gCAD.SetAutoFocus(False)
                gCAD.ShowScrollBars(False)
                gCAD.SetConstructionPoint(False)
                gCAD.InterceptCommand(True)
                gCAD.SetPreviewMode(True)

                gCAD.ClearDrawing()
                gCAD.RedrawTool()

                gCAD.LoadLAS(sFile)
                ' Removes erased entities left by the load before fitting the view.
                gCAD.PurgeErased()
                gCAD.ZoomAllTool()
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub tvStyles_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvStyles.NodeMouseClick

        Try
            If bIsLoading = False Then
                udtStyle.StyleNum = String.Empty
                ' The node Tag holds the style number. A node without a Tag raises an exception
                ' here, which GeneralError reports.
                udtStyle.StyleNum = e.Node.Tag.ToString

                If udtStyle.StyleNum <> String.Empty Then
                    OpenStyle()
                    ' OpenStyle left PatternType at 1, so it is set back to 5 before the client
                    ' folder is listed.
                    If iPatternType = ePType.bClients Then
                        udtGlobal.PatternType = 5
                        GetClientFiles()
                    End If
                End If
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills lstClients with every file in the client pattern folder whose name contains the style
    ''' number, ignoring case. The match can fall anywhere in the name, so style "S10" also matches
    ''' "S100-Jones". The last four characters are cut off for display, so "S100-Jones.xyz" shows as
    ''' "S100-Jones". Afterwards no client is selected and ClientName is empty until the user picks
    ''' one.
    ''' </summary>
    Private Sub GetClientFiles()

        Try
            udtGlobal.PatternType = 5
            Dim files() As String
            Dim file As String
            Dim iLoc As Integer
            Dim sClientName As String
            GetPatternFilePath()

            files = IO.Directory.GetFiles(gsFilePath)
            lstClients.Items.Clear()

            For Each file In files
                Dim fi = New System.IO.FileInfo(file)
                iLoc = InStr(1, fi.Name, udtStyle.StyleNum, CompareMethod.Text)
                If iLoc <> 0 Then
                    sClientName = Mid(fi.Name, 1, Len(fi.Name) - 4)
                    ' The 6 is the image index shown next to the item.
                    lstClients.Items.Add(sClientName, 6)
                End If
            Next
            udtStyle.ClientName = String.Empty
            lstClients.SelectedIndex = -1

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The choice is saved in udtShow.StylesExpand, which Load reads to set the tree next time.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        If bIsLoading = False Then
            udtShow.StylesExpand = chkExpand.Checked
            Select Case udtShow.StylesExpand
                Case False
                    tvStyles.CollapseAll()
                Case True
                    tvStyles.ExpandAll()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds piece i as an upper-case root node with two child nodes, one for pattern type and one
    ''' for body side. Image indexes 3, 4 and 5 come from the tree's image list. The details
    ''' checkbox is enabled once any piece exists.
    ''' </summary>
    Private Sub SetPatternTree(ByVal i As Integer)

        RootNode = tvPatterns.Nodes.Add(udtPatterns.PieceNames(i).ToUpper)
        RootNode.Tag = udtPatterns.PieceNames(i).ToUpper
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Pattern Type: " & udtPatterns.PieceTypes(i))
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Body Side: " & sBodySide)
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        chkShowDetails.Enabled = True

    End Sub

    ''' <summary>
    ''' Expands or collapses every piece node together.
    ''' </summary>
    Private Sub chkShowDetails_Click(sender As Object, e As EventArgs) Handles chkShowDetails.CheckedChanged
        Select Case chkShowDetails.Checked
            Case False
                tvPatterns.CollapseAll()
            Case True
                tvPatterns.ExpandAll()
        End Select
    End Sub

    Private Sub cboShowBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged
        If bIsLoading = False Then
            ' The combo's SelectedIndex is used directly as the body type, so its item order has
            ' to line up with the BodyType values.
            udtShow.ShowBodyType = cboShowBodyType.SelectedIndex
            udtGlobal.BodyType = udtShow.ShowBodyType
            tvStyles.Nodes.Clear()
            tvPatterns.Nodes.Clear()
            gCAD.ClearDrawing()
            gCAD.RedrawTool()
            LoadPatternViewerListbox()
            ' Clears the style, so the style from the old body type is not opened again.
            udtStyle.StyleNum = String.Empty
        End If
    End Sub

    Private Sub cboShowGarment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowGarment.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowGarmentType = cboShowGarment.Text
            LoadPatternViewerListbox()
        End If
    End Sub

    Private Sub cboShowSeason_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowSeason.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowSeason = cboShowSeason.Text
            LoadPatternViewerListbox()
        End If
    End Sub

    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowView = cboShowView.SelectedIndex
            Select Case udtShow.ShowView
                Case StylesView.DateRange
                    ' A date range opens the filter dialog modally. The style list is not reloaded
                    ' here for that case.
                    frmFilter.ShowDialog()
                Case Else
                    LoadPatternViewerListbox()
            End Select
        End If
    End Sub

    Private Sub optPatternType0_CheckedChanged(sender As Object, e As EventArgs) Handles optPatternType0.Click, optPatternType1.Click, optPatternType2.Click, optPatternType3.Click

        Try
            ' Each option's Tag holds its ePType value. All four options share this handler.
            Dim iIndex = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
            iPatternType = iIndex
            ' Held True while the lists and trees are cleared, so no handler reloads partway
            ' through. Finally resets it.
            bIsLoading = True
            udtStyle.StyleNum = String.Empty
            gCAD.ClearDrawing()
            gCAD.RedrawTool()
            tvStyles.Nodes.Clear()
            tvPatterns.Nodes.Clear()

            Select Case iPatternType
                Case ePType.bPatterns
                    udtGlobal.PatternType = 1
                    grpClients.Visible = False
                    lstClients.Items.Clear()
                    lstClients.SelectedIndex = -1
                    udtStyle.ClientName = String.Empty
                    LoadPatternViewerListbox()

                Case ePType.bClients
                    udtGlobal.PatternType = 5
                    grpClients.Visible = True
                    udtStyle.ClientName = String.Empty
                    lstClients.SelectedIndex = -1
                    LoadPatternViewerClientListbox()

                Case ePType.bGraded
                    udtGlobal.PatternType = 4
                    grpClients.Visible = False
                    lstClients.Items.Clear()
                    udtStyle.ClientName = String.Empty
                    LoadPatternViewerGradedListbox()

                ' Body check leaves udtGlobal.PatternType unchanged and loads no list, so both
                ' trees stay empty.
                Case ePType.bBodyCheck
                    grpClients.Visible = False
                    lstClients.Items.Clear()
                    lstClients.SelectedIndex = -1
                    udtStyle.ClientName = String.Empty
            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub
End Class
