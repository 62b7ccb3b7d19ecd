''' <summary>
''' A form for changing the tags on a style's pattern pieces. On load it opens the style's pattern
''' file in CAD1, locks every layer from 0 to 49 except 47, and builds one tree branch per pattern
''' piece. Clicking a piece sets giPieceCounter, may preset the body side and calls LoadTags.
''' Clicking a tag node records giRuleNum. A double-click or the Change button runs ChangeCurrTag,
''' which needs a CAD selection and a giOptClickedFlag other than -1. The Enter key adds a tag once
''' a side is chosen. Done and Cancel clear the shared gb flags, dispose the form and return to
''' frmWelcome.
''' </summary>
Public Class frmChangeTags
    ''' <summary>
    ''' Holds the side button that raised the last click; its Tag is read as the side number.
    ''' </summary>
    Dim srcChkEdit As DevExpress.XtraEditors.CheckEdit
    Dim sMsg As String
    ''' <summary>
    ''' Result of the last CustomBox call, kept at form level; btnDone_ItemClick treats 2 as the
    ''' answer that allows leaving.
    ''' </summary>
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Starts True so that the tree click handlers ignore events until Load has finished; Load's
    ''' Finally block clears it.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private bBodyTypeClickedFlag As Boolean = False
    ''' <summary>
    ''' Text height in the drawing's base units, first taken from udtText.TextHeight by the combo
    ''' fills; Load falls back to 0.5 if it ends at 0.
    ''' </summary>
    Private dTextHeight As Double = 0
    Private sTextFontName As String
    Private bReturnVal As Boolean = False
    Private bConstPoints As Boolean = False
    ''' <summary>
    ''' Set when a side is clicked, or automatically when the selected piece has a single fixed
    ''' side; the Enter key refuses to add a tag until it is set.
    ''' </summary>
    Private bSideClickedFlag As Boolean = False
    Private sFileName As String
    ''' <summary>
    ''' Cleared after each tag change and set by Save; Done asks for confirmation while it is False
    ''' in retail mode.
    ''' </summary>
    Private bSavedFlag As Boolean = False
    ''' <summary>
    ''' Working node references reused by SetPatternTree for each piece it adds.
    ''' </summary>
    Private Nodx, RootNode As TreeNode
    Private sBodySide As String
    Private sNodeText As String

    Private Sub frmChangeTags_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Used in the Select Case below so that Case Not ShowDetails matches False and Case
        ' ShowDetails matches True.
        Const ShowDetails As Boolean = True
        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadChangeTagsControlArrays()
            ' gActiveCAD must point at CAD1 before the combo fills, because both call
            ' gActiveCAD.SetTextHeight.
            gActiveCAD = CAD1
            FillHeightCombo()
            FillToolsHeightCombo()
            udtGlobal.PatternType = 2
            GetPatternFilePath()
            ' The file name is the folder in gsFilePath from GetPatternFilePath, then the style
            ' number, then gsFileExt; btnSave builds the same name to write back.
            sFileName = gsFilePath & udtStyle.StyleNum & gsFileExt
            gActiveCAD.SetConstructionPoint(False)
            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.InterceptCommand(True)
            gActiveCAD.ClearDrawing()
            gActiveCAD.RedrawTool()
            Dim bRetval As Boolean = gActiveCAD.LoadLAS(sFileName)
            gActiveCAD.ZoomAllTool()
            Dim sTextFontName As String = "Arial"
            gActiveCAD.SetTextFont(-1, sTextFontName)
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetLayerDisplay(47, True)
            gActiveCAD.SetColor(-1, Color.Black)
            ' dTextHeight already holds udtText.TextHeight here; a result of 0 is replaced by 0.5
            ' before it is applied to the CAD.
            RuleTextHeight(dTextHeight)
            If dTextHeight = 0 Then
                dTextHeight = 0.5
            End If
            gActiveCAD.SetTextHeight(-1, dTextHeight)
            ' Locks layers 0 to 49 except 47, leaving 47 as the only unlocked one of these;
            ' ChangeCurrTag repeats this after every change.
            For i As Integer = 0 To 49
                If i <> 47 Then
                    CAD1.SetLayerLock(i, True)
                End If
            Next i
            sbStyleNum.Caption = "Style Number: " & udtStyle.StyleNum
            tvPatterns.Nodes.Clear()
            Dim j As Integer
            ' One root node per piece. With NumPieces 0 the tree stays empty, Nodes(0) below
            ' throws, and the Catch block reports it through GeneralError.
            For j = 0 To udtPatterns.NumPieces - 1
                SetPatternTree(j)
            Next j
            tvPatterns.SelectedNode = tvPatterns.Nodes(0)
            chkShowDetails.Checked = udtShow.StylesExpand
            Select Case udtShow.StylesExpand
                Case Not ShowDetails
                    tvPatterns.CollapseAll()
                Case ShowDetails
                    tvPatterns.ExpandAll()
            End Select
            ' Reached only if every earlier step succeeded.
            gbChange = True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Runs on Click of either side button. The button's Tag (0 or 1) becomes giSideFlag, and then
    ''' the tag list is reloaded for that side.
    ''' </summary>
    Private Sub BodySideBtns_CheckedChanged(sender As Object, e As EventArgs) Handles optBodySide1.Click, optBodySide0.Click
        bSideClickedFlag = True
        srcChkEdit = DirectCast(sender, DevExpress.XtraEditors.CheckEdit)
        If srcChkEdit IsNot Nothing Then
            giSideFlag = CInt(srcChkEdit.Tag)
        End If
        LoadTags()
    End Sub

    ''' <summary>
    ''' A single click only records the node's Tag as the current rule number for later use by
    ''' ChangeCurrTag or AddNewTag.
    ''' </summary>
    Private Sub tvTags_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvTags.NodeMouseClick
        If Not bIsLoading Then
            giRuleNum = -1
            giRuleNum = CInt(e.Node.Tag)
        End If
    End Sub

    ''' <summary>
    ''' Records the rule number like a single click, then applies it at once to the selected CAD
    ''' object.
    ''' </summary>
    Private Sub tvTags_NodeMouseDoubleClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvTags.NodeMouseDoubleClick
        If Not bIsLoading Then
            giRuleNum = -1
            giRuleNum = CInt(e.Node.Tag)
            ChangeCurrTag()
        End If
    End Sub

    ''' <summary>
    ''' Enter adds a tag only after a side is set, whether by a click or preset from the piece;
    ''' otherwise the user is prompted.
    ''' </summary>
    Private Sub CAD1_EnterKey() Handles CAD1.EnterKey
        If bSideClickedFlag Then
            giRuleNum = giRuleNum
            AddNewTag(bSideClickedFlag)
        Else
            sMsg = "Please select left side or right side."
            iResponse = CustomBox(sMsg, 1)
        End If
    End Sub

    ''' <summary>
    ''' Deleting a selection is recorded as user tool 2070, so TrackUndo can log it; with nothing
    ''' selected, nothing happens.
    ''' </summary>
    Private Sub CAD1_DeleteKey() Handles CAD1.DeleteKey
        If CAD1.IsAnythingSelected() Then
            glCurrUserTool = 2070
            If glCurrUserTool > 0 Then
                TrackUndo()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the CAD command line in lblCmd. For example, if the label shows "ZOOM" and the line
    ''' is empty, they differ, so the next mouse message is ignored. The label keeps "ZOOM" because
    ''' empty text is never copied into it.
    ''' </summary>
    Private Sub CAD1_NewCommandLine() Handles CAD1.NewCommandLine
        gsCmdLine = gActiveCAD.GetCommandLine()
        If gsCmdLine <> lblCmd.Text Then
            gActiveCAD.SetIgnoreNextMouseMessage(1)
        End If
        If gsCmdLine <> String.Empty Then
            lblCmd.Text = gsCmdLine.ToUpper()
        End If
    End Sub

    Private Sub CAD1_NewMessage() Handles CAD1.NewMessage
        CADNewMessage()
    End Sub

    ''' <summary>
    ''' Ids 2270 to 2274 and 2277 go to zoom handling; any other id, such as 2275, is stored as the
    ''' user tool and passed to TrackUndo.
    ''' </summary>
    Private Sub CAD1_NewCommand(id As Integer) Handles CAD1.NewCommand
        Select Case id
            Case 2270 To 2274, 2277
                glCurrZoomTool = id
                ProcessZoomCommands()
            Case Else
                glCurrUserTool = id
                TrackUndo()
        End Select
    End Sub

    Private Sub btnChange_ItemClick(sender As Object, e As EventArgs) Handles btnChange.ItemClick
        ChangeCurrTag()
    End Sub

    Private Sub btnZoomAll_ItemClick(sender As Object, e As EventArgs) Handles btnZoomAll.ItemClick
        gActiveCAD.ZoomAllTool()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnZoomWindow_ItemClick(sender As Object, e As EventArgs) Handles btnZoomWin.ItemClick
        gActiveCAD.ZoomWindowTool()
        gActiveCAD.RedrawTool()
    End Sub

    ''' <summary>
    ''' Toggles construction points and handle points together, starting from the CAD's current
    ''' construction-point state.
    ''' </summary>
    Private Sub btnConstPts_ItemClick(sender As Object, e As EventArgs) Handles btnConstPts.ItemClick
        bConstPoints = gActiveCAD.GetConstructionPoint()
        bConstPoints = Not bConstPoints
        gActiveCAD.SetConstructionPoint(bConstPoints)
        gActiveCAD.SetHandlePoint(bConstPoints)
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnMovePt_ItemClick(sender As Object, e As EventArgs) Handles btnMovePt.ItemClick
        gActiveCAD.MovePointTool()
        gActiveCAD.RedrawTool()
    End Sub

    ''' <summary>
    ''' Saving is blocked unless retail mode and the MTF module are both on. The path is rebuilt in
    ''' the same way as in Load, so the style's own file is overwritten.
    ''' </summary>
    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        If Not gbRetailMode Or Not udtModules.MTF Then
            sMsg = "This program is running in evaluation mode.  Saving patterns has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        GetPatternFilePath()
        gsSaveFile = gsFilePath & udtStyle.StyleNum & gsFileExt
        gActiveCAD.SaveLAS(gsSaveFile)
        sMsg = "Style " & udtStyle.StyleNum & " has been saved."
        iResponse = CustomBox(sMsg, 1)
        bSavedFlag = True
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Select Case True runs the first matching case. Unsaved work in retail mode shows a confirm
    ''' box, and only a response of 2 leaves the form. In any other case the shared flags are
    ''' cleared and the form closes straight away.
    ''' </summary>
    Private Sub btnDone_ItemClick(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        giPieceCounter = 0
        Select Case True
            Case bSavedFlag = False And gbRetailMode = True
                sMsg = "Changes have not been saved.  Exit without saving?"
                iResponse = CustomBox(sMsg, 2)
            Case Else
                gbAttach = False
                gbChange = False
                gbNext = False
                gbSave = False
                gbGrade = False
                gbLabels = False
                gbSkip = False
                Me.Dispose()
                gsFormFlag = "frmWelcome"
                ShowForm()
        End Select
        Select Case iResponse
            Case 2
                gbAttach = False
                gbChange = False
                gbNext = False
                gbSave = False
                gbGrade = False
                gbLabels = False
                gbSkip = False
                Me.Dispose()
                gsFormFlag = "frmWelcome"
                ShowForm()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Leaves without any prompt, clearing the same shared flags as Done before returning to
    ''' frmWelcome.
    ''' </summary>
    Private Sub btnCancel_ItemClick(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        gbAttach = False
        gbChange = False
        gbNext = False
        gbSave = False
        gbGrade = False
        gbLabels = False
        gbSkip = False
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    ''' <summary>
    ''' Every node of a piece, root and children, gets Tag = piece index, so clicking any row
    ''' selects that piece. Image indexes 0 to 9 mark the kind of row.
    ''' </summary>
    Private Sub SetPatternTree(i As Integer)        'Builds the detail tree for a single pattern.
        RootNode = tvPatterns.Nodes.Add(udtPatterns.PieceNames(i).ToUpper)
        RootNode.Tag = i
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Pattern Type: " & udtPatterns.PieceTypes(i))
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = i
        ' BodySide 0, 1 and 2 map to Right, Left and Both. Any other value leaves sBodySide as it
        ' was for the previous piece.
        Select Case udtPatterns.BodySide(i)
            Case 0
                sBodySide = "Right"
            Case 1
                sBodySide = "Left"
            Case 2
                sBodySide = "Both"
        End Select
        Nodx = RootNode.Nodes.Add("Body Side: " & sBodySide)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = i
        ' A dart row is added only when its count is above 0; for example, a NeckDart of 2 gives
        ' the row "Neck Darts: 2".
        If udtPatterns.CenterDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Center Darts: " & CStr(udtPatterns.CenterDart(i)))
            Nodx.ImageIndex = 3
            Nodx.SelectedImageIndex = 3
            Nodx.Tag = i
        End If
        If udtPatterns.NeckDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Neck Darts: " & CStr(udtPatterns.NeckDart(i)))
            Nodx.ImageIndex = 4
            Nodx.SelectedImageIndex = 4
            Nodx.Tag = i
        End If
        If udtPatterns.ShoulderDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Shoulder Darts: " & CStr(udtPatterns.ShoulderDart(i)))
            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 5
            Nodx.Tag = i
        End If
        If udtPatterns.ArmscyeDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Armscye Darts: " & CStr(udtPatterns.ArmscyeDart(i)))
            Nodx.ImageIndex = 6
            Nodx.SelectedImageIndex = 6
            Nodx.Tag = i
        End If
        If udtPatterns.SideDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Side Darts: " & CStr(udtPatterns.SideDart(i)))
            Nodx.ImageIndex = 7
            Nodx.SelectedImageIndex = 7
            Nodx.Tag = i
        End If
        If udtPatterns.AboveWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Above Waist Darts: " & CStr(udtPatterns.AboveWaistDart(i)))
            Nodx.ImageIndex = 8
            Nodx.SelectedImageIndex = 8
            Nodx.Tag = i
        End If
        If udtPatterns.BelowWaistDart(i) > 0 Then
            Nodx = RootNode.Nodes.Add("Below Waist Darts: " & CStr(udtPatterns.BelowWaistDart(i)))
            Nodx.ImageIndex = 9
            Nodx.SelectedImageIndex = 9
            Nodx.Tag = i
        End If
        ' Each branch is expanded as it is built; Load then collapses the whole tree if
        ' udtShow.StylesExpand is False.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Expands or collapses the whole tree to follow the checkbox; the stored udtShow.StylesExpand
    ''' setting is not changed here.
    ''' </summary>
    Private Sub chkShowDetails_Click(sender As Object, e As EventArgs) Handles chkShowDetails.CheckedChanged
        Const ShowDetails As Boolean = True
        Select Case chkShowDetails.Checked
            Case Not ShowDetails
                tvPatterns.CollapseAll()
            Case ShowDetails
                tvPatterns.ExpandAll()
        End Select
    End Sub

    ''' <summary>
    ''' Refits the drawing to the control after each resize, except while the main window is
    ''' minimized.
    ''' </summary>
    Private Sub CAD1_Resize(sender As Object, e As EventArgs) Handles CAD1.Resize
        If frmMain.WindowState <> FormWindowState.Minimized Then
            CAD1.ZoomAllTool()
        End If
    End Sub

    ''' <summary>
    ''' Needs a CAD selection and a chosen new tag (giOptClickedFlag not -1), else the user is
    ''' prompted and nothing changes. After ChangeTag, the work is marked unsaved and the layer
    ''' locks are applied again.
    ''' </summary>
    Private Sub ChangeCurrTag()
        Dim i As Integer = 0
        Try
            If Not CAD1.IsAnythingSelected() Then
                sMsg = "Please select a tag to change."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If
            If giOptClickedFlag = -1 Then
                sMsg = "Please select the new tag for this point."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If
            ChangeTag()
            bSavedFlag = False
            For i = 0 To 49
                If i <> 47 Then
                    CAD1.SetLayerLock(i, True)
                End If
            Next i
            Exit Sub
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Resets both side buttons, then presets one when the piece has a fixed side. For example,
    ''' BodySide 1 checks BodySideBtns(1) and sets giSideFlag to 1, while Both (2) leaves the choice
    ''' to the user. LoadTags runs last, after the side state is set.
    ''' </summary>
    Private Sub tvPatterns_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvPatterns.NodeMouseClick
        If Not bIsLoading Then
            giPieceCounter = CInt(e.Node.Tag)
            optBodySide0.Checked = False
            optBodySide1.Checked = False
            bSideClickedFlag = False
            optBodySide0.Enabled = True
            optBodySide1.Enabled = True
            sbPatternName.Caption = "Pattern Name: " & udtPatterns.PieceNames(giPieceCounter)
            sbPatternType.Caption = "Pattern Type: " & udtPatterns.PieceTypes(giPieceCounter)
            If udtPatterns.BodySide(giPieceCounter) <> 2 Then
                BodySideBtns(udtPatterns.BodySide(giPieceCounter)).Checked = True
                bSideClickedFlag = True
                giSideFlag = udtPatterns.BodySide(giPieceCounter)
            End If
            LoadTags()
        End If
    End Sub

    Private Sub btnOI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOI.ItemClick
        frmObjectInfo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Inch units (0) list 0.25 to 1 and show the stored height. Units 1 list 0.6, 1.25, 2 and 2.5
    ''' and show TextHeight × dUnits rounded to RoundUnits places. Setting EditValue can raise
    ''' EditValueChanged and run cboTextHeight_ItemClick.
    ''' </summary>
    Private Sub FillHeightCombo()       'Loads the combobox with possible values for the text height
        ricboTextHeight.Items.Clear()
        Select Case udtGlobal.iUnits
            Case 0
                ricboTextHeight.Items.Add(0.25)
                ricboTextHeight.Items.Add(0.5)
                ricboTextHeight.Items.Add(0.75)
                ricboTextHeight.Items.Add(1)
                cboTextHeight.EditValue = udtText.TextHeight.ToString
            Case 1
                ricboTextHeight.Items.Add(0.6)
                ricboTextHeight.Items.Add(1.25)
                ricboTextHeight.Items.Add(2)
                ricboTextHeight.Items.Add(2.5)
                cboTextHeight.EditValue = Math.Round((udtText.TextHeight * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
        End Select
        dTextHeight = udtText.TextHeight
        gActiveCAD.SetTextHeight(-1, dTextHeight)
    End Sub

    ''' <summary>
    ''' Text that does not parse is ignored. In units 1 the four listed values map back to base
    ''' heights: 0.6→0.25, 1.25→0.5, 2→0.75 and 2.5→1. Any other value passes unchanged to
    ''' ChangeRuleTextHeight.
    ''' </summary>
    Private Sub cboTextHeight_ItemClick(sender As Object, e As EventArgs) Handles cboTextHeight.EditValueChanged
        Dim dTempHeight As Double
        If Not Double.TryParse(Convert.ToString(cboTextHeight.EditValue), dTempHeight) Then Exit Sub
        Select Case udtGlobal.iUnits
            Case 1
                Select Case dTempHeight
                    Case 0.6
                        dTempHeight = 0.25
                    Case 1.25
                        dTempHeight = 0.5
                    Case 2
                        dTempHeight = 0.75
                    Case 2.5
                        dTempHeight = 1
                End Select
        End Select
        ChangeRuleTextHeight(dTempHeight)
    End Sub

    ''' <summary>
    ''' Same fill as FillHeightCombo, except that a stored height of 0 is first replaced by 0.5.
    ''' Load calls it right after FillHeightCombo, so these items and this value are the ones that
    ''' remain.
    ''' </summary>
    Private Sub FillToolsHeightCombo()     'Loads the combobox with possible values for the text height on the tools
        If udtText.TextHeight = 0 Then
            udtText.TextHeight = 0.5
        End If
        ricboTextHeight.Items.Clear()
        Select Case udtGlobal.iUnits
            Case 0
                ricboTextHeight.Items.Add(0.25)
                ricboTextHeight.Items.Add(0.5)
                ricboTextHeight.Items.Add(0.75)
                ricboTextHeight.Items.Add(1)
                cboTextHeight.EditValue = udtText.TextHeight.ToString
            Case 1
                ricboTextHeight.Items.Add(0.6)
                ricboTextHeight.Items.Add(1.25)
                ricboTextHeight.Items.Add(2)
                ricboTextHeight.Items.Add(2.5)
                cboTextHeight.EditValue = Math.Round((udtText.TextHeight * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
        End Select
        dTextHeight = udtText.TextHeight
        gActiveCAD.SetTextHeight(-1, dTextHeight)
    End Sub

End Class
