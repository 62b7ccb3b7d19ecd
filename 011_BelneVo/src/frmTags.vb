' Runs the screen where tags are attached to the pieces of one pattern style in a CAD drawing.
' Load binds the shared gActiveCAD to this form's CAD1 control and opens the style's file. It
' explodes the drawing and cleans it, then rejects files holding objects that cannot be graded. It
' resumes at the piece recorded in udtPatterns.TagsDone, selects that piece's entities, zooms to
' them and builds the pattern tree. Tags are added through AddNewTag from a tree double-click, the
' Attach button, the Enter key or Skip, and each path needs a body side chosen first. Save records
' progress and writes the file, and Done and Cancel clear the module-wide gb* flags before
' returning to the welcome form.
Imports CADEngine.NET
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.IO


Public Class frmTags
    Dim sMsg As String
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Stays True while Load runs so the tree click handlers ignore events raised while the tree is
    ''' built; the Finally block clears it even when Load fails.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim bBodyTypeClickedFlag As Boolean = False
    Dim dTextHeight As Double = 0
    Dim sTextFontName As String
    Dim bReturnVal As Boolean = False
    Dim bConstPoints As Boolean = False
    ''' <summary>
    ''' Gate for adding tags. It is set when Load presets a side, when a side button is clicked, or
    ''' for a WAISTBAND piece; AttachTag and the Enter key add nothing while it is False.
    ''' </summary>
    Dim bSideClickedFlag As Boolean = False
    Dim sFileName As String

    ''' <summary>
    ''' Number of entities StartFirstPiece selected for the current piece; Skip uses it to size its
    ''' loop.
    ''' </summary>
    Dim iPieceEntityCount As Integer = 0
    ''' <summary>
    ''' Lets Save write only once per visit; Done asks before leaving in retail mode while it is
    ''' False.
    ''' </summary>
    Dim bSavedFlag As Boolean = False
    Dim bInvalidObjects As Boolean = False

    Dim Nodx As TreeNode
    Dim RootNode As TreeNode
    Dim sBodySide As String
    Dim sNodeText As String

    Private Sub frmTags_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Must point at this form's control before any shared helper below touches the
            ' drawing.
            gActiveCAD = Me.CAD1

            LoadTagsControlArrays()
            FillToolsHeightCombo()

            'pattern type
            If udtPatterns.TagsDone > 0 Then
                ' Save sets PatternType to 2 before resolving the path, so a style with tags
                ' already done (TagsDone > 0) is read from the same location it was saved to.
                udtGlobal.PatternType = 2
            Else
                udtGlobal.PatternType = 1
            End If

            'find file
            GetPatternFilePath()

            ' Path plus style number plus extension; when the file is missing the drawing simply
            ' stays empty.
            sFileName = gsFilePath & udtStyle.StyleNum & gsFileExt

            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.InterceptCommand(True)

            gActiveCAD.ClearDrawing()
            gActiveCAD.RedrawTool()

            'load PC file
            If File.Exists(sFileName) Then
                bReturnVal = gActiveCAD.LoadLAS(sFileName)
            End If

            gActiveCAD.ZoomAllTool()
            ' Selects everything and explodes it so that grouped geometry becomes separate
            ' entities before the cleanup, the validity check and the per-piece selection run.
            gActiveCAD.SelectAll()
            gActiveCAD.ExplodeTool()
            gActiveCAD.DeSelectAll()
            DeleteInvalidObjects()
            DeleteEmptySymbolDefinitions()

            bInvalidObjects = CheckForInvalidObjects()

            ' When ungradable objects remain, the form is disposed and setup is shown; the rest of
            ' Load is skipped, but Finally still clears bIsLoading.
            If bInvalidObjects = True Then
                sMsg = "This file contains objects such as parabola that cannot be graded.  You will not be able to use this file in Cameo Grading."
                iResponse = CustomBox(sMsg, 1)
                Me.Dispose()
                frmTagsSetup.Show()
                Exit Sub
            End If

            ' Erased entities are purged only once the file has passed the check.
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()

            sTextFontName = "Arial"
            gActiveCAD.SetTextFont(-1, sTextFontName)
            gActiveCAD.SetTextAngle(-1, 0.0)
            gActiveCAD.SetLayerDisplay(47, True)
            gActiveCAD.SetColor(-1, Color.Black)
            gActiveCAD.RedrawTool()

            gActiveCAD.SetPreviewMode(False)

            ' A TagsDone of -1 starts at piece 0; any other value is the index to resume at. Save
            ' stores giPieceCounter + 1, so saving on piece 1 gives TagsDone = 2 and the next load
            ' opens piece 2.
            If udtPatterns.TagsDone = -1 Then
                giPieceCounter = 0
            Else
                giPieceCounter = udtPatterns.TagsDone
            End If

            If udtPatterns.NumPieces = 1 Then
                gbNext = False
            End If

            ' A BodySide of 2 means both sides, as the tree labels show, and has no button. Only 0
            ' or 1 presets the matching button and unlocks attaching; otherwise the user must
            ' click a side.
            If Not udtPatterns.BodySide(giPieceCounter) = 2 Then
                BodySideBtns(udtPatterns.BodySide(giPieceCounter)).Checked = True
                bSideClickedFlag = True
            End If

            giSideFlag = udtPatterns.BodySide(giPieceCounter)

            sbStyleNum.Caption = "Style Number: " & udtStyle.StyleNum
            sbPatternName.Caption = "Pattern Name: " & udtPatterns.PieceNames(giPieceCounter)
            sbPatternType.Caption = "Pattern Type: " & udtPatterns.PieceTypes(giPieceCounter)

            'need last points on all pieces of this pattern, then zoom
            LoadTags()
            StartFirstPiece()

            StartTags()

            tvPatterns.Nodes.Clear()
            ' One root node per piece, in index order; the first is selected afterwards.
            For i As Integer = 0 To udtPatterns.NumPieces - 1
                SetPatternTree(i)
            Next

            tvPatterns.SelectedNode = tvPatterns.Nodes(0)
            chkShowDetails.Checked = udtShow.StylesExpand

            Select Case udtShow.StylesExpand
                Case False
                    tvPatterns.CollapseAll()
                Case True
                    tvPatterns.ExpandAll()
            End Select

            ' Module-wide flags read by the button handlers: Attach, Skip and Save on, Next and
            ' Change off.
            gbAttach = True
            gbSkip = True
            gbNext = False
            gbChange = False
            gbSave = True

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Each side button's Tag holds its side index, which becomes giSideFlag before the tags are
    ''' reloaded for that side.
    ''' </summary>
    Private Sub BodySideBtns_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBodySide1.Click, optBodySide0.Click
        bSideClickedFlag = True

        giSideFlag = CInt(CType(sender, CheckEdit).Tag)

        LoadTags()

    End Sub

    Private Sub tvTags_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles tvTags.NodeMouseClick
        If bIsLoading Then Exit Sub

        ' The clicked node's Tag becomes the current rule number; -1 is written first as the
        ' no-rule value.
        giRuleNum = -1
        giRuleNum = e.Node.Tag
    End Sub

    Private Sub tvTags_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles tvTags.NodeMouseDoubleClick
        If bIsLoading Then Exit Sub

        giRuleNum = -1
        giRuleNum = e.Node.Tag

        If gbAttach = True Then AttachTag()

    End Sub

    Private Sub AttachTag()
        Try
            ' A giSideFlag of -1 means no side has been chosen, so nothing is attached.
            If giSideFlag = -1 Then
                sMsg = "Please choose right or left side."
                iResponse = CustomBox(sMsg, 1)

                Exit Sub
            End If

            ' Waistband pieces are treated as having a side even if no button was clicked.
            If udtPatterns.PieceNames(giPieceCounter) = "WAISTBAND" Then
                bSideClickedFlag = True
            End If

            If bSideClickedFlag Then
                AddNewTag(bSideClickedFlag)
            End If

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Walks every entity with First/Next and selects those whose XData slot 0 begins with the
    ''' piece index plus 10. For example, piece 3 matches values such as 1305, whose first two
    ''' digits are 13.
    ''' </summary>
    Private Sub StartFirstPiece()
        Dim bRetVal As Boolean
        Dim lName As Long = 0
        Dim lThisObject As Long
        Dim iPatternNum As Integer

        Try
            gActiveCAD.DeSelectAll()

            bRetVal = gActiveCAD.First(lName)

            Do While bRetVal

                lThisObject = gActiveCAD.GetXData(lName, 0)

                If lThisObject > 0 Then
                    ' Mid works on the number's text, so the first two digits are taken as the
                    ' piece code; values of 0 or less are never matched.
                    iPatternNum = Mid(lThisObject, 1, 2)
                    If iPatternNum = giPieceCounter + 10 Then

                        gActiveCAD.SetSelected(lName, True)

                    End If
                End If

                'find thing with symbols
                Dim l As Long
                Dim s As String
                l = gActiveCAD.GetKind(lName)

                If l = 14 Then
                    s = gActiveCAD.GetSymbolName(lName)
                End If

                bRetVal = gActiveCAD.Next(lName)

            Loop

            ' The selection holds only this piece because the loop began after DeSelectAll.
            iPieceEntityCount = gActiveCAD.GetSelectionCount()

            gActiveCAD.ZoomSelectedTool()

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Enter behaves like Attach but gives its own prompt when no side has been chosen.
    ''' </summary>
    Private Sub CAD1_EnterKey() Handles CAD1.EnterKey
        If bSideClickedFlag Then
            AddNewTag(bSideClickedFlag)
        Else
            sMsg = "Please select left side or right side."
            iResponse = CustomBox(sMsg, 1)
        End If
    End Sub

    Private Sub CAD1_NewCommandLine() Handles CAD1.NewCommandLine
        gsCmdLine = gActiveCAD.GetCommandLine()

        ' When the command text changes, the next mouse message is ignored; an empty line leaves
        ' the label showing the last command.
        If Not gsCmdLine = lblCmd.Text Then gActiveCAD.SetIgnoreNextMouseMessage(1)
        If Not gsCmdLine = String.Empty Then lblCmd.Text = gsCmdLine.ToUpper
    End Sub

    Private Sub CAD1_NewMessage() Handles CAD1.NewMessage
        CADNewMessage()
    End Sub

    Private Sub CAD1_NewCommand(ByVal id As Integer) Handles CAD1.NewCommand

        Select Case id
            ' Ids 2270-2274 and 2277 are handled as zoom commands; every other command is recorded
            ' as the user tool and passed to undo tracking.
            Case 2270 To 2274, 2277
                glCurrZoomTool = id
                ProcessZoomCommands()
            Case Else 'all others
                glCurrUserTool = id
                TrackUndo()
        End Select
    End Sub

    Private Sub btnAttach_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttach.ItemClick
        If gbAttach = True Then AttachTag()
    End Sub

    Private Sub btnNext_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.ItemClick
        If gbNext = True Then NextTagsPattern()
    End Sub

    Private Sub btnSkip_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.ItemClick
        If gbSkip = True Then
            ' Checks the second side button (index 1) before asking.
            BodySideBtns(1).Checked = True

            sMsg = "Attach a zero tag to each point on this pattern?"
            iResponse = CustomBox(sMsg, 2)
            Select Case iResponse
                ' A response of 2 is the confirming answer, as in Done. Rule 0 is then attached
                ' iPieceEntityCount + 4 times (0 to N+3); for example, 10 entities give 14 calls.
                Case 2
                    giRuleNum = 0
                    For i As Integer = 0 To iPieceEntityCount + 3
                        AddNewTag(bSideClickedFlag)
                    Next
            End Select
        End If
    End Sub

    Private Sub btnZoomAll_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomAll.ItemClick
        gActiveCAD.ZoomAllTool()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnZoomWindow_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomWin.ItemClick
        gActiveCAD.ZoomWindowTool()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnConstPts_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConstPts.ItemClick
        ' Construction and handle points are toggled together, based on the current
        ' construction-point state.
        bConstPoints = gActiveCAD.GetConstructionPoint()
        bConstPoints = Not bConstPoints
        gActiveCAD.SetConstructionPoint(bConstPoints)
        gActiveCAD.SetHandlePoint(bConstPoints)
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnMovePt_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMovePt.ItemClick
        gActiveCAD.MovePointTool()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnSave_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick

        ' Saving needs both retail mode and the module flag; if either is off, only a message is
        ' shown.
        If gbRetailMode = False Or udtModules.MTF = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If Not bSavedFlag Then
            ' Records the next piece index as the resume point that Load reads back.
            udtPatterns.TagsDone = giPieceCounter + 1
            UpdateTagsDone()
            ' Type 2 is set before the path is resolved so that Load finds the file again once
            ' TagsDone > 0.
            udtGlobal.PatternType = 2
            GetPatternFilePath()

            gsSaveFile = gsFilePath & udtStyle.StyleNum & gsFileExt
            gActiveCAD.SaveLAS(gsSaveFile)

            sMsg = "Style " & udtStyle.StyleNum & " has been saved."
            iResponse = CustomBox(sMsg, 1)

            bSavedFlag = True

        End If
    End Sub

    Private Sub btnHelp_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDone_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        Try

            ' The prompt appears only when unsaved in retail mode; otherwise the form closes
            ' straight away.
            If bSavedFlag = False And gbRetailMode = True Then
                sMsg = "Tags have not been saved.  Exit without saving?"
                iResponse = CustomBox(sMsg, 2)
            Else
                gbAttach = False
                gbChange = False
                gbNext = False
                gbSave = False
                gbGrade = False
                gbLabels = False
                gbSkip = False

                giPieceCounter = 0
                Me.Dispose()
                gsFormFlag = "frmWelcome"
                ShowForm()
                Exit Sub
            End If

            ' Only a response of 2 leaves; any other answer keeps the form open with nothing
            ' reset.
            Select Case iResponse
                Case 2
                    gbAttach = False
                    gbChange = False
                    gbNext = False
                    gbSave = False
                    gbGrade = False
                    gbLabels = False
                    gbSkip = False

                    ' The piece counter is reset so the next tagging session starts from the value
                    ' TagsDone gives.
                    giPieceCounter = 0
                    Me.Dispose()
                    gsFormFlag = "frmWelcome"
                    ShowForm()
                Case Else
                    Exit Sub
            End Select

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves without a prompt and, unlike Done, leaves giPieceCounter as it was.
    ''' </summary>
    Private Sub btnCancel_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.ItemClick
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
    ''' Root, type and side nodes carry the piece index as their Tag, but dart nodes carry the
    ''' upper-cased piece name, so code reading Tag in this tree gets two kinds of value. Dart nodes
    ''' are added only for counts above 0.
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

        ' sBodySide is a field, so a BodySide value outside 0-2 keeps the previous piece's label.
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

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
    End Sub

    Private Sub chkShowDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowDetails.CheckedChanged

        ' Applies the same expand or collapse rule Load used with udtShow.StylesExpand.
        Select Case chkShowDetails.Checked
            Case False
                tvPatterns.CollapseAll()
            Case True
                tvPatterns.ExpandAll()
        End Select

    End Sub

    Private Sub CAD1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles CAD1.Resize
        ' Zooming is skipped while the main window is minimized.
        If frmMain.WindowState = FormWindowState.Minimized Then Exit Sub
        CAD1.ZoomAllTool()
    End Sub

    Private Sub btnOI_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim bRetVal As Boolean

        bRetVal = CAD1.SelectAll()

        frmObjectInfo.ShowDialog()
    End Sub

    Private Sub FillToolsHeightCombo()
        Dim dHeight As Double
        ' A zero height defaults to 0.5 in internal units.
        If udtText.TextHeight = 0 Then udtText.TextHeight = 0.5

        ricboTextHeight.Items.Clear()

        ' Units 0 lists the internal heights directly. Units 1 lists converted values and shows
        ' TextHeight * dUnits rounded to RoundUnits places, while the CAD control always receives
        ' the internal height.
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

                cboTextHeight.EditValue = Math.Round(udtText.TextHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        End Select

        dHeight = udtText.TextHeight
        gActiveCAD.SetTextHeight(-1, dHeight)
    End Sub

    Private Sub cboTextHeight_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTextHeight.EditValueChanged
        Dim dHeight As Double

        ' In units 1 the four listed values map back to internal heights; for example, 1.25
        ' becomes 0.5. Any other value, and every value in units 0, passes through unchanged.
        dHeight = cboTextHeight.EditValue
        Select Case udtGlobal.iUnits
            Case 1
                Select Case dHeight
                    Case 0.6
                        dHeight = 0.25
                    Case 1.25
                        dHeight = 0.5
                    Case 2
                        dHeight = 0.75
                    Case 2.5
                        dHeight = 1
                End Select
        End Select
        ChangeRuleTextHeight(dHeight)
    End Sub

End Class
