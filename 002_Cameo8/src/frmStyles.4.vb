' Code behind the style sheet form: it opens, saves, deletes, prints and reports a style, and lets
' the user pick a sketch or tech drawing, a colour palette and list filters. OpenStyle is the main
' load path. It fills udtStyle and related records, copies them into the controls, builds the
' pattern tree through SetPatternTree, previews the pattern drawing in CAD1 and regenerates the
' style DOCX into rtfEdit. The handlers share module-level state: udtStyle, udtColor, udtPatterns,
' udtShow, sFileName, sImagePath and bIsLoading. The bStyleSaved flag is set only after a
' successful open or save, and it gates printing and reporting.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting

Imports PLUSManaged
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmStyles
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Class Methods"
    ''' <summary>
    ''' Needs udtStyle.StyleNum to be set beforehand, as the tree click handlers do. Any exception
    ''' goes to GeneralError, which leaves bStyleSaved as it was.
    ''' </summary>
    Private Sub OpenStyle()
        ' Collects one "code-name;" entry per palette colour. For example, codes A and B named X
        ' and Y give "A-X;B-Y;".
        Dim sTemp As String = ""
        Try
            '** exit if no style selected
            If udtStyle.StyleNum = "" Then
                sMsg = "Please select a style to open."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            '** load style record on form
            ClearStyleSheet()
            ' The sheet is cleared before the record loads, so the load fills a cleared sheet
            ' rather than one still holding the previously opened style.
            LoadStyleRecord()

            ' The schedule record and its controls are loaded only when the style's Schedule flag
            ' is set.
            If udtStyle.Schedule Then
                LoadStyleScheduleRecord()
                LoadStyleScheduleSheetControls()
            End If

            '** open style sheet form
            txtStyleNum.Text = udtStyle.StyleNum
            txtStyleName.Text = udtStyle.StyleName
            cboSeason.Text = udtStyle.Season
            cboGarmentType.Text = udtStyle.sGarmentType
            txtDescription.Text = udtStyle.Description
            txtDate.Text = udtStyle.DateCreated
            '** load color palette
            txtColors.Text = udtStyle.Colors
            ' The stored Colors text stays in txtColors unless a named palette exists, in which
            ' case it is replaced by text rebuilt from the palette record.
            If udtStyle.ColorPaletteName <> "" Then
                udtColor.Name = udtStyle.ColorPaletteName
                LoadColorRecord()
                For i As Integer = 0 To udtColor.NumColors - 1
                    picColors(i).BackColor = udtColor.Color(i)
                    sTemp &= udtColor.ColorCode(i) & "-" & udtColor.ColorName(i) & ";"
                Next
                txtColors.Text = sTemp
            Else
                ' With no palette, all ten swatches turn white and udtColor is reset, so later
                ' code sees an empty palette.
                For i As Integer = 0 To 9
                    picColors(i).BackColor = Color.White
                Next
                udtColor.Name = ""
                udtColor.NumColors = 0
            End If
            '** Load Patterns
            If udtStyle.PatternSheet Then
                ' The pattern and dart records must load before the tree is built, because
                ' SetPatternTree reads the udtPatterns arrays by piece index.
                LoadPatternRecord()
                LoadDartTypesRecord()
                tvPatterns.Nodes.Clear()
                For i As Integer = 0 To udtPatterns.NumPieces - 1
                    SetPatternTree(i)
                Next
                ' PatternType is set before GetPatternFilePath is called. The drawing file name is
                ' then gsFilePath, the style number and gsFileExt joined together.
                udtGlobal.PatternType = 1
                GetPatternFilePath()
                sFileName = gsFilePath & udtStyle.StyleNum & gsFileExt
                ' CAD1 is first put into a preview setup. It is then cleared and redrawn, and only
                ' after that is the file loaded, erased items purged and the view zoomed to fit.
                CAD1.SetAutoFocus(False)
                CAD1.ShowScrollBars(False)
                CAD1.SetConstructionPoint(False)
                CAD1.InterceptCommand(True)
                CAD1.SetPreviewMode(True)
                CAD1.ClearDrawing()
                CAD1.RedrawTool()
                CAD1.LoadLAS(sFileName)
                CAD1.PurgeErased()
                CAD1.ZoomAllTool()
            End If

            '** show milestones
            lblMilestone0.Text = "Schedule: " & GetYesNo(udtStyle.Schedule)
            lblMilestone1.Text = "Patterns Done: " & GetYesNo(udtStyle.PatternSheet)

            ' Shows Yes only when every piece is counted. For example, 5 pieces with 4 tagged
            ' shows No, while 0 pieces with 0 tagged shows Yes.
            If udtPatterns.TagsDone = udtPatterns.NumPieces Then
                lblMilestone2.Text = "Tags Done: Yes"
            Else
                lblMilestone2.Text = "Tags Done: No"
            End If

            If udtPatterns.RulesDone = udtPatterns.NumPieces Then
                lblMilestone3.Text = "Rules Done: Yes"
            Else
                lblMilestone3.Text = "Rules Done: No"
            End If

            lblMilestone4.Text = "Made to Fit Done: " & GetYesNo(udtStyle.MTFDone)

            ' Either grading flag alone is enough to show Yes.
            If udtStyle.CGRGradingDone Or udtStyle.MGRGradingDone Then
                lblMilestone5.Text = "Grading Done: Yes"
            Else
                lblMilestone5.Text = "Grading Done: No"
            End If
            lblMilestone6.Text = "Layout Done: " & GetYesNo(udtStyle.LayoutSaved)
            lblMilestone7.Text = "Specifications Done: " & GetYesNo(udtStyle.SpecSheet)
            lblMilestone8.Text = "Sewing Specs done: " & GetYesNo(udtStyle.SewingSpecSheet)
            lblMilestone9.Text = "Costing Done: " & GetYesNo(udtStyle.CostSheet)
            lblMilestone10.Text = "Pattern Specs Done: " & GetYesNo(udtStyle.PatternSpecSheet)

            '** show style sketch
            If udtStyle.Sketch <> "" Then
                ' The image folder is looked up for each picture. A missing file leaves the
                ' picture box unchanged.
                GetReportsFilePath("Style", udtFilePaths.ReportCurrPath, sImagePath)
                If System.IO.File.Exists(sImagePath & udtStyle.Sketch) Then
                    picPhoto1.Load(System.IO.Path.GetFullPath(sImagePath & udtStyle.Sketch))
                End If
            End If
            '** show tech drawing
            If udtStyle.TechDrawing <> "" Then
                GetReportsFilePath("Tech Drawing", udtFilePaths.ReportCurrPath, sImagePath)
                If System.IO.File.Exists(sImagePath & udtStyle.TechDrawing) Then
                    picPhoto2.Load(System.IO.Path.GetFullPath(sImagePath & udtStyle.TechDrawing))
                End If
            End If
            chkStyleActive.Checked = udtStyle.StyleActive

            '** show style record in rich text
            GetDOCXPath("Style", sFileName)

            ' The old DOCX is deleted first, so the File.Exists check after PrintStyleRecordRTF is
            ' true only if a new file was actually written.
            If System.IO.File.Exists(sFileName) Then
                Kill(sFileName)
            End If

            PrintStyleRecordRTF(sFileName)

            If System.IO.File.Exists(sFileName) Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtStyle.StyleNum, True)
            End If

            ' A successful open counts as saved, which lets Print and Report proceed.
            bStyleSaved = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Adds one root node for piece i, plus child nodes for its type, body side and each dart kind
    ''' with a nonzero count. The root, type and side nodes carry index i in Tag, while dart nodes
    ''' carry the upper-case piece name. Image indexes 0 to 9 mark the node kinds.
    ''' </summary>
    Private Sub SetPatternTree(ByVal i As Integer)
        RootNode = tvPatterns.Nodes.Add(udtPatterns.PieceNames(i).ToUpper)
        RootNode.Tag = i
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Pattern Type: " & udtPatterns.PieceTypes(i))
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = i

        ' Body side codes "0", "1" and "2" map to Right, Left and Both. Any other code leaves
        ' sBodySide as the shared field last held it.
        Select Case udtPatterns.BodySide(i)
            Case "0"
                sBodySide = "Right"
            Case "1"
                sBodySide = "Left"
            Case "2"
                sBodySide = "Both"
        End Select

        Nodx = RootNode.Nodes.Add("Body Side: " & sBodySide)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = i

        ' Dart nodes appear only for counts above zero, so a piece with no darts gets just its
        ' type and side children.
        If udtPatterns.CenterDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Center Darts: " & udtPatterns.CenterDart(i))
            Nodx.ImageIndex = 3
            Nodx.SelectedImageIndex = 3
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        If udtPatterns.NeckDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Neck Darts: " & udtPatterns.NeckDart(i))
            Nodx.ImageIndex = 4
            Nodx.SelectedImageIndex = 4
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        If udtPatterns.ShoulderDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Shoulder Darts: " & udtPatterns.ShoulderDart(i))
            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 5
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        If udtPatterns.ArmscyeDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Armscye Darts: " & udtPatterns.ArmscyeDart(i))
            Nodx.ImageIndex = 6
            Nodx.SelectedImageIndex = 6
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        If udtPatterns.SideDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Side Darts: " & udtPatterns.SideDart(i))
            Nodx.ImageIndex = 7
            Nodx.SelectedImageIndex = 7
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        If udtPatterns.AboveWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Above Waist Darts: " & udtPatterns.AboveWaistDart(i))
            Nodx.ImageIndex = 8
            Nodx.SelectedImageIndex = 8
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        If udtPatterns.BelowWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Below Waist Darts: " & udtPatterns.BelowWaistDart(i))
            Nodx.ImageIndex = 9
            Nodx.SelectedImageIndex = 9
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        ' Expanding and scrolling to each new root means every piece is visible after the tree is
        ' built.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
    End Sub

#End Region
#Region "Events"
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick
        SaveStyleSheet()
    End Sub

    ''' <summary>
    ''' Saving is refused unless gbRetailMode is set. Style number, garment type and season are
    ''' written into udtStyle before they are validated, so a failed check still leaves them changed
    ''' while nothing is saved.
    ''' </summary>
    Private Sub SaveStyleSheet()
        Try
            '** exit if not retail mode
            If Not gbRetailMode Then
                sMsg = "This program is running in evaluation mode.  Saving style sheets has been disabled."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            '** exit if no style name
            udtStyle.StyleNum = ReplaceHyphen(txtStyleNum.Text, "_")
            udtStyle.sGarmentType = cboGarmentType.Text
            udtStyle.Season = cboSeason.Text

            If udtStyle.StyleNum = "" Then
                sMsg = "Please enter a style number."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If udtStyle.sGarmentType = "" Then
                sMsg = "Please select the garment type."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If udtStyle.Season = "" Then
                sMsg = "Please select the season."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            '** add to STYLES database
            udtStyle.StyleName = txtStyleName.Text
            udtStyle.Description = txtDescription.Text
            udtStyle.Colors = txtColors.Text
            udtStyle.DateCreated = txtDate.Text

            ' Schedule is recomputed from the twelve Use boxes. For example, only box 7 checked
            ' gives True, and none checked gives False.
            udtStyle.Schedule = False

            For i As Integer = 0 To 11
                If chkUse(i).Checked Then
                    udtStyle.Schedule = True
                End If
            Next i

            '** save schedule
            SaveStyleSchedule()

            '** save style record
            AddStyleSheet()
            ' The list filter follows the current body type and the list reloads after the record
            ' is added.
            udtShow.ShowBodyType = udtGlobal.BodyType
            cboShowBodyType.SelectedIndex = udtShow.ShowBodyType
            LoadStylesListBox()

            ' This call refreshes sImagePath. The DOCX is then regenerated as in OpenStyle.
            GetReportsFilePath("Style", udtFilePaths.ReportCurrPath, sImagePath)
            GetDOCXPath("Style", sFileName)

            If System.IO.File.Exists(sFileName) Then
                Kill(sFileName)
            End If

            PrintStyleRecordRTF(sFileName)

            If System.IO.File.Exists(sFileName) Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtStyle.StyleNum, True)
                ' A copy is also saved in ReportCurrPath, named after StyleName rather than
                ' StyleNum, in OpenXml format.
                rtfEdit.SaveDocument(udtFilePaths.ReportCurrPath & udtStyle.StyleName & ".docx", DocumentFormat.OpenXml)
            End If

            bStyleSaved = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
        End Try
    End Sub
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.ItemClick
        sMsg = "This command CANNOT be undone and will completely remove the selected style sheets and all pattern files associated with this style."
        Dim sButtons As String = "  Press YES to delete the style definition and pattern files.  Press NO to cancel deletion."

        ' DeleteStyleSheet runs only when CustomBox returns 2. Any other response cancels.
        iResponse = CustomBox(sMsg & sButtons, 2)

        If iResponse = 2 Then
            DeleteStyleSheet()
        End If
    End Sub
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    ''' <summary>
    ''' Handles both Done and Home. After the form is disposed, the remaining lines touch only
    ''' shared settings before switching to the welcome form.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick, btnHome.ItemClick
        udtStyle.StyleName = ""
        Me.Dispose()

        ' View 2 opens the filter dialog, so it is reset to 0 here and not restored on the next
        ' visit.
        If udtShow.ShowView = 2 Then
            udtShow.ShowView = 0
        End If

        UpdateSettings()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub
    Private Sub btnClearColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearColors.Click
        sMsg = "This command cannot be undone.  Clear colors?"
        iResponse = CustomBox(sMsg, 2)

        ' After confirmation, all ten colour combos are disabled and emptied. udtColor.Name and
        ' txtColors are left unchanged.
        If iResponse = 2 Then
            txtNumColors.Text = ""
            udtColor.NumColors = 0

            For i As Integer = 0 To 9
                cboColor(i).Enabled = False
                cboColor(i).EditValue = Color.Transparent
                udtColor.Color(i) = Nothing
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Picks a sketch image and stores it under a name derived from the style number. A style
    ''' number is required, taken from the text box if none is loaded yet.
    ''' </summary>
    Private Sub btnOpen1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenPic1.Click
        Dim sFlePath As String
        Dim sOrigFile As String
        Dim sNewFile As String
        Dim iIndex As Integer = 1

        Try
            If udtStyle.StyleNum = "" Then
                If txtStyleNum.Text = "" Then
                    sMsg = "Please enter a style name."
                    CustomBox(sMsg, 1)
                    Exit Sub
                Else
                    udtStyle.StyleNum = txtStyleNum.Text
                End If
            End If

            GetReportsFilePath("Style", udtFilePaths.ReportCurrPath, sImagePath)

            sFlePath = sImagePath

            ' Four image types are offered, and .png is the default extension. The dialog starts
            ' in the style image folder.
            CD1.DefaultExt = ".png"
            CD1.Filter = "PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = ""
            CD1.InitialDirectory = sImagePath
            CD1.RestoreDirectory = True

            If CD1.ShowDialog = DialogResult.OK Then
                picPhoto1.Image = Nothing

                sOrigFile = CD1.FileName

                If sOrigFile <> "" Then
                    '** replace extension
                    Dim sExt As String = GetFileExtension(sOrigFile)
                    ' For example, style A100 gives "A100_Sketch" followed by whatever
                    ' GetFileExtension returns for the chosen file. OpenPhoto receives index 1,
                    ' the target folder, the new name and the source path.
                    sNewFile = udtStyle.StyleNum & "_Sketch" & sExt
                    udtStyle.Sketch = sNewFile
                    OpenPhoto(iIndex, sFlePath, sNewFile, sOrigFile)
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Works like the sketch picker but uses the Tech Drawing folder, the "_TechDrawing" suffix and
    ''' index 2.
    ''' </summary>
    Private Sub btnOpen2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenPic2.Click
        Dim sFlePath As String
        Dim sOrigFile As String
        Dim sNewFile As String
        Dim iIndex As Integer = 2

        Try
            If udtStyle.StyleNum = "" Then
                If txtStyleNum.Text = "" Then
                    sMsg = "Please enter a style name."
                    CustomBox(sMsg, 1)
                    Exit Sub
                Else
                    udtStyle.StyleNum = txtStyleNum.Text
                End If
            End If

            GetReportsFilePath("Tech Drawing", udtFilePaths.ReportCurrPath, sImagePath)

            sFlePath = sImagePath

            ' InitialDirectory and RestoreDirectory are not set here, so CD1 keeps whatever values
            ' it last held.
            CD1.DefaultExt = ".png"
            CD1.Filter = "PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = ""

            If CD1.ShowDialog = DialogResult.OK Then
                picPhoto(2).Image = Nothing

                sOrigFile = CD1.FileName

                If sOrigFile <> "" Then
                    '** replace extension
                    Dim sExt As String = GetFileExtension(sOrigFile)
                    sNewFile = udtStyle.StyleNum & "_TechDrawing" & sExt
                    udtStyle.TechDrawing = sNewFile
                    OpenPhoto(iIndex, sFlePath, sNewFile, sOrigFile)
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' The picture is cleared and udtStyle.Sketch is emptied either way. The file is deleted only
    ''' if it exists and FileInUse reports it free. VB's And evaluates both tests.
    ''' </summary>
    Private Sub btnClear1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearPic1.Click
        picPhoto1.Image = Nothing
        GetReportsFilePath("Style", udtFilePaths.ReportCurrPath, sImagePath)

        ' With an empty Sketch the path is just the folder, and File.Exists returns False for a
        ' directory, so nothing is deleted.
        If System.IO.File.Exists(sImagePath & udtStyle.Sketch) And Not FileInUse(sImagePath & udtStyle.Sketch) Then
            Kill(sImagePath & udtStyle.Sketch)
        End If
        udtStyle.Sketch = ""
    End Sub
    ''' <summary>
    ''' Same as the sketch clear, but for the tech drawing file in its own folder.
    ''' </summary>
    Private Sub btnClear2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearPic2.Click

        picPhoto2.Image = Nothing
        GetReportsFilePath("Tech Drawing", udtFilePaths.ReportCurrPath, sImagePath)
        If System.IO.File.Exists(sImagePath & udtStyle.TechDrawing) And Not FileInUse(sImagePath & udtStyle.TechDrawing) Then
            Kill(sImagePath & udtStyle.TechDrawing)
        End If
        udtStyle.TechDrawing = ""
    End Sub
    ''' <summary>
    ''' A single click only records the selected style number from the node Tag, and it is ignored
    ''' while the form is loading.
    ''' </summary>
    Private Sub tvStyles_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvStyles.NodeMouseClick
        If bIsLoading Then Exit Sub

        udtStyle.StyleNum = e.Node.Tag.ToString
    End Sub
    ''' <summary>
    ''' A double click has no loading guard and opens the style straight away when its Tag is not
    ''' empty.
    ''' </summary>
    Private Sub tvStyles_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvStyles.NodeMouseDoubleClick
        udtStyle.StyleNum = e.Node.Tag.ToString

        If udtStyle.StyleNum <> "" Then
            OpenStyle()
        End If
    End Sub
    ''' <summary>
    ''' The expand state is stored in udtShow.StylesExpand and applied to the whole tree at once.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExpand.CheckedChanged
        If bIsLoading Then Exit Sub
        udtShow.StylesExpand = chkExpand.Checked

        Select Case udtShow.StylesExpand
            Case True
                tvStyles.ExpandAll()
            Case False
                tvStyles.CollapseAll()
        End Select
    End Sub
    ''' <summary>
    ''' The garment filter is stored in udtShow and the style list is rebuilt.
    ''' </summary>
    Private Sub cboShowGarment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShowGarment.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtShow.ShowGarmentType = cboShowGarment.Text
        LoadStylesListBox()
    End Sub
    ''' <summary>
    ''' The editing body type combo and the list filter combo are kept in step through
    ''' udtGlobal.BodyType and udtShow.ShowBodyType. Both garment type combos and the style list
    ''' then reload for the new body type.
    ''' </summary>
    Private Sub cboBodyType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBodyType.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtGlobal.BodyType = cboBodyType.SelectedIndex
        udtShow.ShowBodyType = udtGlobal.BodyType
        cboShowBodyType.SelectedIndex = udtShow.ShowBodyType
        LoadGarmentTypeCombo()
        LoadShowGarmentTypeCombo()
        LoadStylesListBox()
    End Sub
    ''' <summary>
    ''' Mirror of the body type handler, driven from the filter side.
    ''' </summary>
    Private Sub cboShowBodyType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShowBodyType.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtShow.ShowBodyType = cboShowBodyType.SelectedIndex
        udtGlobal.BodyType = udtShow.ShowBodyType
        cboBodyType.SelectedIndex = udtGlobal.BodyType
        LoadGarmentTypeCombo()
        LoadShowGarmentTypeCombo()
        LoadStylesListBox()
    End Sub
    ''' <summary>
    ''' The season filter is stored in udtShow and the style list is rebuilt.
    ''' </summary>
    Private Sub cboShowSeason_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShowSeason.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtShow.ShowSeason = cboShowSeason.Text
        LoadStylesListBox()
    End Sub
    Private Sub cboShowView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShowView.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        ' View 2 opens frmFilter modally instead of reloading the list. Every other view reloads
        ' it directly.
        udtShow.ShowView = cboShowView.SelectedIndex

        Select Case udtShow.ShowView
            Case 2
                frmFilter.ShowDialog()
            Case Else
                LoadStylesListBox()
        End Select
    End Sub
    Private Sub btnColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColors.Click
        frmColors.ShowDialog()
    End Sub
    ''' <summary>
    ''' Shared by all twelve Use boxes. Each box's Tag is its row index, 0 to 11, into the
    ''' milestone, target date, actual date and By control arrays, and into UseDate.
    ''' </summary>
    Private Sub chkUse0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUse0.CheckedChanged, chkUse11.CheckedChanged, chkUse10.CheckedChanged, chkUse9.CheckedChanged, chkUse8.CheckedChanged, chkUse7.CheckedChanged, chkUse6.CheckedChanged, chkUse5.CheckedChanged, chkUse4.CheckedChanged, chkUse3.CheckedChanged, chkUse2.CheckedChanged, chkUse1.CheckedChanged
        srcChkEdit = CType(sender, CheckEdit)

        If srcChkEdit Is Nothing Then
            Exit Sub
        End If

        txtMilestone(srcChkEdit.Tag).Enabled = chkUse(srcChkEdit.Tag).Checked
        dtTarget(srcChkEdit.Tag).Enabled = chkUse(srcChkEdit.Tag).Checked
        dtActual(srcChkEdit.Tag).Enabled = chkUse(srcChkEdit.Tag).Checked
        txtBy(srcChkEdit.Tag).Enabled = chkUse(srcChkEdit.Tag).Checked

        udtStyleSchedule.UseDate(srcChkEdit.Tag) = chkUse(srcChkEdit.Tag).Checked
    End Sub
    Private Sub CAD1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles CAD1.Resize
        ' The check reads udtFormSettings.WindowState, not the form's own state. The delayed zoom
        ' waits 100 before fitting the drawing.
        If udtFormSettings.WindowState <> FormWindowState.Minimized Then
            CAD1.DelayZoomAllTool(100)
        End If
    End Sub
    ''' <summary>
    ''' Printing requires a prior open or save. The DOCX is regenerated here without deleting the
    ''' old file first, then sent through ctrlPrintLink.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.ItemClick
        If Not bStyleSaved Then
            sMsg = "Please save the style sheet and then select Print."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        '** print style record

        GetDOCXPath("Style", sFileName)

        PrintStyleRecordRTF(sFileName)

        If System.IO.File.Exists(sFileName) Then
            RTFLoadDocument(rtfEdit, sFileName)
            SetRTFPageStyle(rtfEdit)
            RTFAddPaginationFooter(rtfEdit, udtStyle.StyleNum, True)
            PrintRTFDocument(True, ctrlPrintLink)
        End If
    End Sub
    ''' <summary>
    ''' In retail mode, this needs a prior open or save. It writes the DOCX as the style number plus
    ''' ".DOCX" in ReportCurrPath and points gsReportName, gsReportDocLoad and gsReportDocSave at
    ''' it. Outside retail mode it goes straight to the report form without setting these.
    ''' </summary>
    Private Sub btnReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReport.ItemClick
        Try
            If gbRetailMode Then
                If Not bStyleSaved Then
                    sMsg = "Please load or save the style sheet and then choose Report."
                    CustomBox(sMsg, 1)
                    Exit Sub
                End If

                GetReportsFilePath("Style", udtFilePaths.ReportCurrPath, sImagePath)
                sFileName = udtFilePaths.ReportCurrPath & udtStyle.StyleNum & ".DOCX"

                PrintStyleRecordRTF(sFileName)

                gsReportName = udtStyle.StyleNum
                gsReportDocLoad = sFileName
                gsReportDocSave = gsReportDocLoad
            End If

            Me.Dispose()
            gsFormFlag = "frmReport"
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
        End Try
    End Sub
#End Region
End Class
