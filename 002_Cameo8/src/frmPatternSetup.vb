' Lets the user browse styles in tvStyles, preview the selected style's pattern sheet in the CAD
' control with its pieces in tvPatterns, and then copy it, delete it or move on to the next form.
' The filter controls write their choice into the shared udtShow and call
' LoadPatternSheetSetupListbox. A selection lives in udtStyle.StyleNum, which copy, delete and a
' body-type change clear afterwards. bIsLoading makes every guarded handler return while Load is
' setting controls, so those settings don't trigger reloads or opens.
Imports FocusedTextBox

Public Class frmPatternSetup

    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' Starts True so events raised before and during Load are ignored; the Finally block in Load
    ''' is what turns it off.
    ''' </summary>
    Dim bIsLoading As Boolean = True

    ''' <summary>
    ''' Scratch nodes reused by SetPatternTree for each piece and its detail rows.
    ''' </summary>
    Dim Nodx As TreeNode = Nothing
    Dim RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Only assigned for BodySide codes "0", "1" and "2"; any other code reuses the label left from
    ''' the previous piece.
    ''' </summary>
    Dim sBodySide As String

    Private Sub frmPatternSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            giStylesFormFlag = 1

            chkShowSheets0.Checked = udtShow.ShowPatternSheets
            chkShowSheets1.Checked = udtShow.ShowNoPatternSheets

            ' Garment, season and view filters reset to All on every load, while the two sheet
            ' check boxes and the expand state carry over from udtShow.
            udtShow.ShowGarmentType = "All"
            udtShow.ShowSeason = "All"
            udtShow.ShowView = 0

            cboShowGarment.Text = "All"
            cboShowSeason.Text = "All"

            ' Men and Children map directly; any other body type is shown as Women.
            Select Case udtGlobal.BodyType
                Case eBodyType.Men
                    cboShowBodyType.Text = "Men"
                Case eBodyType.Children
                    cboShowBodyType.Text = "Children"
                Case Else
                    cboShowBodyType.Text = "Women"
            End Select

            udtShow.ShowBodyType = udtGlobal.BodyType

            LoadPatternSetupArrays()

            LoadPatternSheetSetupListbox()

            LoadShowGarmentTypeCombo()
            LoadShowSeasonCombo()
            LoadShowViewCombo()

            ' Setting Checked fires chkExpand_CheckedChanged, but bIsLoading makes it return, so
            ' the tree is expanded or collapsed here instead.
            chkExpand.Checked = udtShow.StylesExpand
            Select Case udtShow.StylesExpand
                Case False
                    tvStyles.CollapseAll()
                Case True
                    tvStyles.ExpandAll()
            End Select

            tvStyles.Sort()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ' Runs even after an error, otherwise every guarded handler would keep exiting early.
            bIsLoading = False
        End Try

    End Sub


    ''' <summary>
    ''' Items are added in the order whose indexes cboShowView_SelectedIndexChanged stores as
    ''' udtShow.ShowView; Load has just set ShowView to 0, so "Show All Styles" is normally
    ''' displayed.
    ''' </summary>
    Private Sub LoadShowViewCombo()

        cboShowView.Properties.Items.Add("Show All Styles")
        cboShowView.Properties.Items.Add("Show Active Styles")
        cboShowView.Properties.Items.Add("Show Date Range")

        ' Only Active gets its own text; Date_Range and anything else display "Show All Styles".
        Select Case udtShow.ShowView
            Case eShowView.Active
                cboShowView.Text = "Show Active Styles"
            Case Else
                cboShowView.Text = "Show All Styles"
        End Select

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.ItemClick

        ' Disposes this form first, then ShowForm opens whatever gsFormFlag names.
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()

    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.ItemClick

        If udtStyle.StyleNum = "" Then
            sMsg = "Please select a style."
            CustomBox(sMsg, eMsgBoxOptions.OK)
            Exit Sub
        End If

        ' Settings are saved before the form is disposed.
        UpdateSettings()

        Me.Dispose()

        ' Styles that already have a pattern sheet go to frmPatternInfo; the others go to
        ' frmPatternSelect.
        If udtStyle.PatternSheet = True Then
            frmPatternInfo.MdiParent = frmMain
            frmPatternInfo.Show()
        Else
            frmPatternSelect.MdiParent = frmMain
            frmPatternSelect.Show()
        End If

    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.ItemClick

        gsNewStyleNum = InputBox("Please enter the new style number for this style.", udtGlobal.ProgramTitle)

        ' InputBox returns an empty string on Cancel or blank entry, which ends the copy here.
        If Len(gsNewStyleNum) = 0 Then
            Exit Sub
        End If

        ' The number becomes part of a file name in CopyFile; for example "AB 12" becomes "AB_12".
        gsNewStyleNum = ReplaceSpace(gsNewStyleNum, "_")

        CopyPatternSheet()

    End Sub


    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick

        Try
            If udtStyle.StyleNum = "" Then
                sMsg = "Please select a pattern sheet to delete."
                CustomBox(sMsg, eMsgBoxOptions.OK)
                Exit Sub
            End If

            sMsg = "This command CANNOT be undone.  Delete the pattern sheet for " & udtStyle.StyleNum & "?"
            iResponse = CustomBox(sMsg, eMsgBoxOptions.YESNO)

            ' A CustomBox result of 2 is treated as Yes, matching the overwrite case in CopyFile.
            If iResponse = 2 Then

                ' Cleared before SavePatternSheetFlag so the saved flag records that the sheet is
                ' gone.
                udtStyle.PatternSheet = False

                SavePatternSheetFlag()
                DeletePatternSheetRecord()
                KillPatternSheetFile()

                LoadPatternSheetSetupListbox()

                ' Piece data is reset to one empty slot and zero pieces, and the tag and rule
                ' markers to -1, before the three Update calls store these values.
                ReDim udtPatterns.PieceNames(0)
                ReDim udtPatterns.PieceTypes(0)

                udtStyle.MGRGradingDone = False
                udtStyle.CGRGradingDone = False

                udtPatterns.NumPieces = 0
                udtPatterns.TagsDone = -1
                udtPatterns.RulesDone = -1
                giChangeTagsDone = -1

                UpdateTagsDone()
                UpdateRulesDone()
                UpdateStyleGradingDone()
                CAD1.ClearDrawing()
                CAD1.RedrawTool()

                tvPatterns.Nodes.Clear()

            End If

            ' Cleared whether or not the user confirmed, so a new style must be picked afterwards.
            udtStyle.StyleNum = ""

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The old number is kept in gsOldStyleNum and StyleNum is switched to the new one, so the
    ''' record saves and updates below apply to the new style while CopyFile can still name the
    ''' source file.
    ''' </summary>
    Private Sub CopyPatternSheet()

        gsOldStyleNum = udtStyle.StyleNum
        udtStyle.StyleNum = gsNewStyleNum

        ' A style record is only created when none exists for the new number.
        If CheckForStyleRecord() = False Then
            SaveStyleRecord()
        End If

        If CheckForPatternRecord() = True Then
            UpdatePatternRecord()
            UpdateStyleRecord()
            UpdateDartTypesRecord()
            udtStyle.PatternSheet = True
            SavePatternSheetFlag()
        End If

        ' PatternType is set before each CopyFile, which resolves gsFilePath after it is set. The
        ' original file is always copied; the altered file only when TagsDone is above 0.
        udtGlobal.PatternType = ePatternType.Original

        CopyFile()

        If udtPatterns.TagsDone > 0 Then
            udtGlobal.PatternType = ePatternType.Altered
            CopyFile()
        End If

        ' Shown even if CopyFile reported an error, because CopyFile handles its own exceptions
        ' and does not rethrow.
        sMsg = "The style information from " & gsOldStyleNum & " has been copied to " & gsNewStyleNum & ".  Make additional changes to this new style in the Create/Edit Style Sheets."
        CustomBox(sMsg, eMsgBoxOptions.OK)

        LoadPatternSheetSetupListbox()

        udtStyle.StyleNum = ""

    End Sub

    ''' <summary>
    ''' Source and destination share the folder and extension and differ only in style number.
    ''' </summary>
    Friend Sub CopyFile()

        Try
            GetPatternFilePath()

            Dim sFileSource As String = gsFilePath & gsOldStyleNum & gsFileExt
            Dim sFileDestination As String = gsFilePath & gsNewStyleNum & gsFileExt

            If System.IO.File.Exists(sFileDestination) Then
                Dim sMsg As String = "File already exists. Overwrite existing files?"
                ' 1 leaves the existing file alone, 2 overwrites it; any other result copies
                ' nothing.
                Select Case CustomBox(sMsg, eMsgBoxOptions.YESNO)
                    Case 1
                        Exit Sub
                    Case 2
                        My.Computer.FileSystem.CopyFile(sFileSource, sFileDestination, True)
                End Select
            Else
                FileCopy(sFileSource, sFileDestination)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub OpenStyle()

        Try
            ' Clears the drawing, loads the style record and, when a sheet exists, its pattern and
            ' dart records and piece tree, then loads the sheet file into the active CAD control
            ' as a preview.
            If bIsLoading = True Then Exit Sub

            CAD1.ClearDrawing()
            CAD1.RedrawTool()

            If udtStyle.StyleNum <> "" Then

                LoadStyleRecord()

                If udtStyle.PatternSheet = True Then
                    LoadPatternRecord()
                    LoadDartTypesRecord()

                    btnDelete.Enabled = True
                    btnCopy.Enabled = True

                    tvPatterns.Nodes.Clear()

                    ' Pieces are zero-based; with NumPieces 0 no nodes are added and nothing is
                    ' selected.
                    For i = 0 To udtPatterns.NumPieces - 1
                        SetPatternTree(i)
                    Next

                    If udtPatterns.NumPieces > 0 Then
                        tvPatterns.SelectedNode = tvPatterns.Nodes(0)
                    End If
                Else
                    tvPatterns.Nodes.Clear()
                    chkShowDetails.Enabled = False
                    btnDelete.Enabled = False
                    btnCopy.Enabled = False
                End If
            End If

            ' Tested outside the StyleNum check, so with an empty StyleNum the flag left from the
            ' last style decides.
            If udtStyle.PatternSheet = True Then

                Dim sFile As String

                udtGlobal.PatternType = ePatternType.Original

                GetPatternFilePath()

                sFile = gsFilePath & udtStyle.StyleNum & gsFileExt

                ' The control is put into preview mode before the drawing is cleared and the file
                ' loaded.
                gActiveCAD.SetAutoFocus(False)
                gActiveCAD.ShowScrollBars(False)
                gActiveCAD.SetConstructionPoint(False)
                gActiveCAD.InterceptCommand(True)
                gActiveCAD.SetPreviewMode(True)

                gActiveCAD.ClearDrawing()
                gActiveCAD.RedrawTool()

                gActiveCAD.LoadLAS(sFile)

                ' Erased entities are purged before zooming so the zoom fits only what remains.
                gActiveCAD.PurgeErased()
                gActiveCAD.ZoomAllTool()

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub tvStyles_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvStyles.NodeMouseClick

        If bIsLoading = True Then Exit Sub

        ' Each style node's Tag carries its style number; a node without a Tag would fail here.
        udtStyle.StyleNum = e.Node.Tag.ToString

        If udtStyle.StyleNum <> "" Then OpenStyle()

    End Sub

    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtShow.StylesExpand = chkExpand.Checked

        Select Case udtShow.StylesExpand
            Case False
                tvStyles.CollapseAll()
            Case True
                tvStyles.ExpandAll()
        End Select

    End Sub

    Private Sub chkShowSheets0_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowSheets0.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowPatternSheets = chkShowSheets0.Checked

        LoadPatternSheetSetupListbox()

    End Sub


    Private Sub chkShowSheets1_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowSheets1.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowNoPatternSheets = chkShowSheets1.Checked

        LoadPatternSheetSetupListbox()

    End Sub


    Private Sub SetPatternTree(ByVal i As Integer)

        ' The root and all its detail rows carry the upper-cased piece name as Tag, so any clicked
        ' row leads back to its piece. Image indexes 0 to 9 give each row kind its own icon.
        RootNode = tvPatterns.Nodes.Add(udtPatterns.PieceNames(i).ToUpper)
        RootNode.Tag = udtPatterns.PieceNames(i).ToUpper
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Pattern Type: " & udtPatterns.PieceTypes(i))
        Nodx.ImageIndex = 1 : Nodx.SelectedImageIndex = 1
        Nodx.Tag = udtPatterns.PieceNames(i).ToUpper

        Select Case udtPatterns.BodySide(i)
            Case "0"
                sBodySide = "Right"
            Case "1"
                sBodySide = "Left"
            Case "2"
                sBodySide = "Both"
        End Select

        Nodx = RootNode.Nodes.Add("Body Side: " & sBodySide)
        Nodx.ImageIndex = 2 : Nodx.SelectedImageIndex = 2
        Nodx.Tag = udtPatterns.PieceNames(i).ToUpper


        ' Dart rows are added only for counts above zero.
        If udtPatterns.CenterDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Center Darts: " & udtPatterns.CenterDart(i))
            Nodx.ImageIndex = 3 : Nodx.SelectedImageIndex = 3
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        If udtPatterns.NeckDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Neck Darts: " & udtPatterns.NeckDart(i))
            Nodx.ImageIndex = 4 : Nodx.SelectedImageIndex = 4
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        If udtPatterns.ShoulderDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Shoulder Darts: " & udtPatterns.ShoulderDart(i))
            Nodx.ImageIndex = 5 : Nodx.SelectedImageIndex = 5
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If


        If udtPatterns.ArmscyeDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Armscye Darts: " & udtPatterns.ArmscyeDart(i))
            Nodx.ImageIndex = 6 : Nodx.SelectedImageIndex = 6
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If


        If udtPatterns.SideDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Side Darts: " & udtPatterns.SideDart(i))
            Nodx.ImageIndex = 7 : Nodx.SelectedImageIndex = 7
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If


        If udtPatterns.AboveWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Above Waist Darts: " & udtPatterns.AboveWaistDart(i))
            Nodx.ImageIndex = 8 : Nodx.SelectedImageIndex = 8
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If


        If udtPatterns.BelowWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Below Waist Darts: " & udtPatterns.BelowWaistDart(i))
            Nodx.ImageIndex = 9 : Nodx.SelectedImageIndex = 9
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper
        End If

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        ' Enabled once at least one piece is in the tree; OpenStyle disables it for styles without
        ' a sheet.
        chkShowDetails.Enabled = True

    End Sub

    ''' <summary>
    ''' Handles CheckedChanged and has no bIsLoading guard.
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

        If bIsLoading = True Then Exit Sub

        ' The combo's SelectedIndex is stored as the body type, so the item order must match the
        ' eBodyType values.
        udtShow.ShowBodyType = cboShowBodyType.SelectedIndex
        udtGlobal.BodyType = udtShow.ShowBodyType

        ' Both trees, the drawing and the selection are cleared because the old style may not
        ' belong to the new body type.
        tvStyles.Nodes.Clear()
        tvPatterns.Nodes.Clear()

        CAD1.ClearDrawing()
        CAD1.RedrawTool()

        LoadPatternSheetSetupListbox()
        udtStyle.StyleNum = ""

    End Sub

    Private Sub cboShowGarment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowGarment.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowGarmentType = cboShowGarment.Text

        LoadPatternSheetSetupListbox()

    End Sub

    Private Sub cboShowSeason_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowSeason.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowSeason = cboShowSeason.Text

        LoadPatternSheetSetupListbox()

    End Sub

    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowView = cboShowView.SelectedIndex

        Select Case udtShow.ShowView
            ' Date Range opens frmFilter modally instead of reloading here.
            Case eShowView.Date_Range
                frmFilter.ShowDialog()
            Case Else
                LoadPatternSheetSetupListbox()
        End Select

    End Sub

    Private Sub CAD1_Resize(sender As Object, e As EventArgs) Handles CAD1.Resize

        ' Zooming is skipped while minimized; otherwise it is delayed by 100 so it runs after the
        ' resize.
        If udtFormSettings.WindowState = FormWindowState.Minimized Then Exit Sub

        CAD1.DelayZoomAllTool(100)

    End Sub
End Class
