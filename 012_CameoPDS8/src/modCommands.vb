Imports System.IO
Imports CADGraphics
Imports DevExpress.XtraBars
Imports PLWrap
Imports CADEngineNET

Module modCommands
    Private iResponse As Integer = 0
    Private iRotateDirection As Integer = 0
    Private iSlashDirection As Integer = 0
    Private sMsg As String
    Private bReturnVal As Boolean
    Private sUndoFileName As String

    ''' <summary>
    ''' Runs once for each chosen tool. It decides whether to save an undo snapshot of the drawing,
    ''' autosaves a non-empty drawing, then passes the tool to ProcessCommands.
    ''' </summary>
    Friend Sub TrackUndo()
        'Purpose: Keep track of user edits
        'Accepts: none
        'Returns: none
        Try
            ' Zero means no tool is chosen, and then nothing is saved or processed.
            If glCurrUserTool <> 0 Then
                Select Case glCurrUserTool
                'Do not update undo directory. Process Commands. If a tool can not be executed
                'initially without having objects selected, do not execute the command.
                    Case 1066, 1068, 2134, 2139, 2220 To 2222, 2270 To 2274, 2277
                        'Do nothing
                    'Do not process menu tools. Process Commands.
                    Case 2030, 2034, 2050, 2054, 2080, 2081, 2086, 2087, 2088, 2130, 2136, _
                         2161, 2163, 2164, 2210, 2212, 2242
                        If gbShowDocker Then Call CADMouseEvents.CloseDocker()
                    'CAL tools that leave data in the database.
                    Case 2160
                        ' The path is plain concatenation, so gsUndoPath must already end with a
                        ' separator. At level 3 the file is gsUndoPath & "3.pat".
                        Dim sUndoFilePath As String = gsUndoPath & CStr(giUndoLevel) & ".pat"
                        bReturnVal = gActiveCAD.SaveLAS(sUndoFilePath)
                        ' Undo slots run from 0 to 25. At level 24 the snapshot goes to 24.pat and
                        ' the level becomes 25. The next snapshot writes 25.pat, then the level
                        ' drops to 0 and KillTempFiles runs. glPrevUndoTool must therefore accept
                        ' index 25.
                        If giUndoLevel < 25 Then
                            giUndoLevel += 1
                            glPrevUndoTool(giUndoLevel) = glCurrUserTool
                        ElseIf giUndoLevel = 25 Then
                            'Reset to 0 and remove old files
                            giUndoLevel = 0
                            Call KillTempFiles()
                        End If
                    Case Else
                        'Switch to other task that doesn't track edits
                        ' Process Commands. 
                        If gbShowDocker Then Call CADMouseEvents.CloseDocker()

                        ' The snapshot is taken before ProcessCommands runs the tool, so slot N
                        ' holds the drawing as it was before the command tracked at level N.
                        Dim sUndoFilePath As String = gsUndoPath & CStr(giUndoLevel) & ".pat"
                        bReturnVal = gActiveCAD.SaveLAS(sUndoFilePath)

                        ' The autosave comes after the undo snapshot and is skipped for an empty
                        ' drawing.
                        If Not gActiveCAD.IsDrawingEmpty Then
                            Settings.AutoSavePDS()
                        End If
                        If giUndoLevel < 25 Then
                            giUndoLevel += 1
                            glPrevUndoTool(giUndoLevel) = glCurrUserTool
                        ElseIf giUndoLevel = 25 Then
                            'Reset to 0 and remove old files
                            giUndoLevel = 0
                            Call KillTempFiles()
                        End If
                End Select

                'Process Commands.
                glPrevUserTool = glCurrUserTool
                Select Case glCurrUserTool
                    'These commands can procede into Process Commans without objects selected or without
                    'going back to the open command.
                    Case 2111, 2139
                        glCurrUserTool = 0
                    Case Else
                        Call ProcessCommands()
                End Select
            End If
        Catch ex As Exception
            ' TrackUndo reports errors through the dialog handler. The other routines in this
            ' module use GeneralErrorNoDialog.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches glCurrUserTool to the engine: it starts the drawing tool, opens the docker or a
    ''' form, or acts at once. Tools that need a selection ask CheckForSelected first. The local
    ''' bReturnVal hides the module field of the same name.
    ''' </summary>
    Friend Sub ProcessCommands()
        Dim bReturnVal As Boolean
        Dim bDraw As Boolean = True
        Dim lEHandle0 As Long = -1
        Dim lType As Long
        Dim lR As Long = -1, lG As Long = -1, lB As Long = -1
        Dim lWidth As Long = -1, lHeight As Long = -1

        Try
            ' Any pending engine command is cleared before the next tool starts.
            gActiveCAD.ClearCommand()
            Select Case glCurrUserTool
                Case 2244
                    'toggle trace mode
                    Select Case gbTraceMode
                        ' bDraw is True and is never changed, so this Case matches when
                        ' gbTraceMode is True. The same holds for Case bDraw under tool 1068.
                        Case bDraw
                            Call SetTraceMode()
                        Case Else
                            Call ResetTraceMode()
                    End Select

                Case 1089
                    If CheckForSelected() = True Then
                        ChangePropertiesEvent(Obj.Width, Obj.Style, Obj.Layer, Obj.Color, True, True, True, True)
                    End If

                Case 2005
                    gActiveCAD.AutoPanTool()

                Case 1078
                    Call ResetObjectProperties()

                Case 2134
                    Call MatchObjects()

                Case 1056
                    If CheckForSelected() = True Then
                        lblCmd.Text = "Snap to handle point for symbol."
                        glClickCount = 0
                        glEHandle0 = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                    End If

                Case 1071
                    Call DeleteInvalidObjects()
                    Call DeleteEmptySymbolDefinitions()

                Case 1075
                    If CheckForSelected() = True Then
                        sMsg = "This command will explode all selected objects and symbols placed on the pattern.  Continue with Ungroup Override?"
                        'Selected - Yes. "Continue with Ungroup Override?"
                        iResponse = CustomBox(sMsg, 2)
                        ' 2 is the confirming answer of the two-button box. Any other answer
                        ' leaves the drawing unchanged, and the status text is still cleared.
                        If iResponse = 2 Then
                            ' Each selected object's symbol definition has its
                            ' no-explode flag cleared before ExplodeTool runs on the whole
                            ' selection.
                            bReturnVal = gActiveCAD.FirstSelected(lEHandle0)
                            If bReturnVal Then
                                Do While bReturnVal
                                    Dim sSymName As String = gActiveCAD.GetSymbolName(lEHandle0)
                                    If Not sSymName = String.Empty Then
                                        gActiveCAD.SetDoNotExplodeDef(sSymName, False) 'Make sure symbols are allowed to be exploded for ungroup command
                                    End If
                                    bReturnVal = gActiveCAD.NextSelected(lEHandle0)
                                Loop
                                gActiveCAD.ExplodeTool()
                                gActiveCAD.UnloadUnusedSymbolDefinitions()
                            End If
                        End If
                        lblCmd.Text = String.Empty
                    End If

                Case 1067
                    'Selected-No. Always allow command to proceed to the menu command below.
                    Call CADMouseEvents.ShowDocker()

                Case 2070
                    If CheckForSelected() = True Then
                        'mark objects for deletion
                        gActiveCAD.EraseTool()
                        'refresh screen
                        gActiveCAD.RedrawTool()
                    End If
                    'reset global
                    glCurrUserTool = 0
                    'reset text
                    lblCmd.Text = String.Empty

                Case 2086 'sub-menu call
                    'Selected-N/A
                    Call OpenDrawing()

                Case 2084 'sub-menu call
                    'Selected-N/A
                    Call OpenDrawing()

                Case 2054 'sub-menu call
                    Call ClearCurrentDrawing()

                Case 2088 'sub-menu call
                    If gbRetailMode = False Then
                        sMsg = "This program is running in evaluation mode. Saving files has been disabled."
                        Call CustomBox(sMsg, 1)
                        ' Exit Sub inside the Try also skips the RedrawTool at the end of this
                        ' routine. The same applies to every other Exit Sub below.
                        Exit Sub
                    End If
                    'Selected-N/A
                    gActiveCAD.UnloadUnusedSymbolDefinitions()

                    If Not gActiveCAD.IsDrawingEmpty Then
                        ' "Drawing 1" marks a drawing that has never been saved, so it has no path
                        ' yet and goes through Save As.
                        If gsDrawingName = "Drawing 1" Then
                            'brand new file
                            Call SaveFileAs()
                        Else
                            'save the drawing to its present name
                            Dim sFullDrawingPath As String = udtFilePaths.CurrPath & gsDrawingName
                            ' The writer is chosen by udtGlobal.FileExt. Any extension not listed
                            ' is written in the native LAS format.
                            Select Case udtGlobal.FileExt
                                Case ".jpg", ".bmp", ".png"
                                    ' bReturnVal is not assigned on this branch and keeps its
                                    ' initial False, so saving as an image leaves
                                    ' gbDrawingHasChanged set.
                                    gActiveCAD.SaveBitmap(sFullDrawingPath, lWidth, lHeight)
                                Case ".dxf"
                                    bReturnVal = gActiveCAD.SaveDXF(sFullDrawingPath)
                                Case Else
                                    bReturnVal = gActiveCAD.SaveLAS(sFullDrawingPath)
                            End Select

                            ' The undo history is dropped after every save attempt. Only
                            ' gbDrawingHasChanged depends on the writer's result.
                            giUndoLevel = 0
                            Call KillTempFiles()
                            If bReturnVal Then gbDrawingHasChanged = False
                        End If
                    End If

                Case 1090, 1091, 2080
                    If gbRetailMode = False Then
                        sMsg = "This program is running in evaluation mode. Saving files has been disabled."
                        Call CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                    ' Erased objects and unused definitions are purged before Save As, so they are
                    ' not written to the new file.
                    gActiveCAD.PurgeErased() 'Deletes all pre-void objects from the database. Prevents DA/DB growth
                    gActiveCAD.UnloadUnusedSymbolDefinitions()

                    'When the CADEngine saves a *.las or *.dxf file, the 'empty' symbols are purged. This is not true for
                    'exporting an image file (bmp, png, or jpg). The CADEngine does not have access to the symbols in an
                    'external file. The result is that the pattern includes 'empty' symbols, i.e. the geometry of the
                    'symbol is planel in the pattern (copied from the definition). The plan is to open an image export file
                    'with a CADEngine object that DOES have access to the definitions. The image of the pattern will be
                    'displayed and the 'filled' symbols will expand and will not display noticably differently.
                    'The file will then be saved again (saved as).

                    If Not gActiveCAD.IsDrawingEmpty Then
                        'save the drawing to a different path
                        'user will typically click this sub-menu to save a 1-page drawing to a specific layout
                        'The CadEngine remembers the 1-page setting so the user only needs to enter the different name
                        Call SaveFileAs()
                    End If

                Case 2091
                    If gbRetailMode = True Then
                        Call CADMouseEvents.ShowDocker()
                    Else
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        Call CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                Case 2087
                    If gbRetailMode = True Then
                        Call CADMouseEvents.ShowDocker()
                    Else
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        Call CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                Case 1068
                    Select Case gbRetailMode
                        Case False
                            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Case bDraw
                            frmReprint.ShowDialog()
                    End Select

                Case 1092, 2090
                    'reset the database
                    Call ExitProgram()

                Case 2163
                    ' This pairs with the snapshot order in TrackUndo. After three tracked
                    ' commands started from level 0, files 0.pat to 2.pat exist and the level is
                    ' 3. Undo drops the level to 2 and reloads 2.pat, the state before the third
                    ' command. At level 0 nothing is undone.
                    If giUndoLevel > 0 Then
                        giUndoLevel -= 1
                        ' ClearDrawing runs before the file check, so if the snapshot file is
                        ' absent the drawing is left empty.
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.PurgeErased() 'Deletes all pre-void objects from the database. Prevents DA/DB growth
                        gActiveCAD.UnloadUnusedSymbolDefinitions()

                        sUndoFileName = gsUndoPath & CStr(giUndoLevel) & ".pat"
                        If File.Exists(sUndoFileName) Then
                            'reload the saved file as backup
                            bReturnVal = gActiveCAD.LoadLAS(sUndoFileName)

                            gActiveCAD.DeSelectAll()
                            gActiveCAD.ZoomPreviousTool()
                        End If
                    End If

                    'Selected-N/A

                    'reset toolbar fields
                    glCurrUserTool = 0
                    lblCmd.Text = String.Empty

                Case 2210
                    'select all entities from the database
                    'Selected-No check applied - pre tool
                    bReturnVal = gActiveCAD.SelectAll()
                    'redraws unerased objs
                    gActiveCAD.RedrawTool()

                    'reset global and displays
                    glCurrUserTool = 0
                    lblCmd.Text = String.Empty

                Case 2212
                    'Selected-No check applied - pre tool
                    gActiveCAD.SelectCrossingTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str1220

                Case 2217
                    gActiveCAD.SelectAdjoiningTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str1215

                Case 1069
                    ' Only the color of the first selected object is read. The filter is cleared
                    ' and switched off after SelectAll, so later SelectAll calls are not limited
                    ' by color.
                    bReturnVal = gActiveCAD.First(lEHandle0)
                    bReturnVal = gActiveCAD.FirstSelected(lEHandle0)
                    gActiveCAD.GetColorRGB(lEHandle0, lR, lG, lB)
                    bReturnVal = gActiveCAD.SetSelectionFilterByRGB(-1, -1, lR, lG, lB, -1, -1)
                    If bReturnVal Then
                        gActiveCAD.SetSelectionFilterActive(True)
                    End If

                    bReturnVal = gActiveCAD.SelectAll()
                    'redraws unerased objs
                    gActiveCAD.RedrawTool()
                    gActiveCAD.ClearSelectionFilter() 'reset flag to false
                    gActiveCAD.SetSelectionFilterActive(False) 'reset flag to false

                    'reset global and displays
                    glCurrUserTool = 0
                    lblCmd.Text = String.Empty

                Case 1066
                    bReturnVal = gActiveCAD.ReverseSelection
                    gActiveCAD.RedrawTool()

                    'reset global and toolbar
                    glCurrUserTool = 0
                    lblCmd.Text = String.Empty

                Case 2214
                    Call CADMouseEvents.ShowDocker()

                Case 2120
                    'Selected-No. Always allow the tool to be executed.
                    'reset is in the EndOperation
                    gActiveCAD.LineTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str700

                Case 2040
                    'reset is in the EndOperation
                    gActiveCAD.ContinuousLineTool()
                    glToolID = gActiveCAD.GetCurrentToolId()

                Case 2031
                    gActiveCAD.CurveTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                Case 2039
                    gActiveCAD.ParabolaTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str330

                Case 2004
                    'reset is in the EndOperation
                    gActiveCAD.ArcTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str120

                Case 2033
                    'Selected-No. Always allow the tool to be executed.
                    'reset is in the EndOperation
                    gActiveCAD.CircleTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str310

                Case 2192
                    'Selected-No. Always allow the tool to be executed.
                    'reset is in the EndOperation
                    gActiveCAD.RectangleTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str1100

                Case 2218
                    'Selected-No. Always allow the tool to be executed.
                    'reset is in the EndOperation
                    gActiveCAD.LinDimTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str1235

                Case 2181
                    'Selected-No. Always allow the tool to be executed.
                    'reset is in the EndOperation
                    gActiveCAD.SetLayer(-1, 8) 'set the layer
                    gActiveCAD.SetColor(-1, colInternalLine)
                    gActiveCAD.PointTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    'reset layer & color
                    gActiveCAD.SetLayer(-1, Obj.Layer) 'set the layer
                    gActiveCAD.SetColor(-1, Obj.Color)

                Case 2241
                    'Selected-Yes. Does not require selection, but the user will usually select text before
                    'sequencing to this tool to edit. The global selected text count is set after every click
                    'in the view that triggers a selected change event. MultiText form will set the global to 0,
                    'check these two conditions in this order.
                    If gActiveCAD.IsAnythingSelected = False Then
                        'Branch 1- Nothing is selected. Draw a new text object.
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str1405
                    Else
                        'Branch 2- Only a single object or objects are selected
                        'where the number of text objects selected = 1 or > 1
                        Dim iSelectedTextCount As Integer = GetSelectedTextCount()
                        If iSelectedTextCount = 1 Then
                            ' The active tool is switched to 1048 for the editing step.
                            ' GetSelectedTextCount has already stored the text handle and base
                            ' point in glEHandle0 and gdpP0.
                            glCurrUserTool = 1048
                            frmTextEditor.Show()
                        ElseIf iSelectedTextCount > 1 Then
                            'User can select objects or symbols that have multiple text fields
                            'in such a way that the number of selected text objects is greater than 1.
                            'In this case, the user is then prompted to select a text field.
                            glCurrUserTool = 1048
                            Call CADMouseEvents.ShowDocker()
                        End If
                    End If

                Case 2020
                    'Selected-Yes. Pre-tool called when menu is selected.
                    gActiveCAD.BreakEntityTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str200

                Case 2035
                    If CheckForSelected() = True Then
                        'selected
                        Call CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str322
                    End If

                Case 2041
                    'Selected-Yes. Pre-tool called when menu is selected.
                    If CheckForSelected() = True Then
                        'selected
                        Call CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str950
                    End If

                Case 2083
                    'Selected - Yes. Pre-tool called from Docker click or Rt Mse button.
                    If CheckForSelected() = True Then
                        'Process Commands. Selected - Yes. Pre-tool called from Docker click or Rt Mse button.
                        Call FlipSelected()
                    End If

                Case 2089
                    'Selected - Yes. Pre-tool called from Docker click or Rt Mse button.
                    If CheckForSelected() = True Then
                        'Process Commands. Selected - Yes. Pre-tool called from Docker click or Rt Mse button.
                        Call FlipSelected()
                    End If

                Case 2121
                    If CheckForSelected() = True Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str710
                    End If

                Case 2124
                    'executed from Docker or by clicking the Rt Mse button
                    If CheckForSelected() = True Then
                        Call LocateMidPoint()
                    End If

                Case 2133
                    If CheckForSelected() = True Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str810
                    End If

                Case 2135
                    gActiveCAD.DeSelectAll()
                    gActiveCAD.MovePointTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str750

                Case 2190
                    If CheckForSelected() = True Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str1109
                    End If

                Case 2194
                    If CheckForSelected() = True Then
                        gActiveCAD.RotateTool()
                        glToolID = gActiveCAD.GetCurrentToolId()
                        gActiveCAD.SetUseToolDialogs(False)
                        lblCmd.Text = My.Resources.str1116
                    End If

                Case 2198
                    'Selected - Yes. Pre-tool called from Docker click or Rt Mse button.
                    'This is a direct select section (Avg Sect style).
                    If CheckForSelected() = True Then
                        'scaling tool. User will be prompted "Locate Scale Point"
                        glClickCount = 0   'Click count for undo
                        gActiveCAD.UserTool(2) 'init the tooltype
                        glToolID = gActiveCAD.GetCurrentToolId()
                        iRotateDirection = -1
                        lblCmd.Text = My.Resources.str1112
                    End If

                Case 2215
                    'Selected - Yes. Pre-tool called from Docker click or Rt Mse button.
                    If CheckForSelected() = True Then
                        'Process Commands. Selected - Yes. Pre-tool called from Docker click or Rt Mse button.
                        glClickCount = 0   'Click count for undo
                        CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str1205
                    End If

                Case 2230
                    'Selected - Yes. This tool is executed from Docker or right mouse click
                    If CheckForSelected() = True Then
                        glClickCount = 0   'Click count for undo
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str1300
                    End If

                Case 2224
                    'Selected-No check applied - pre tool
                    gActiveCAD.StretchTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str11750

                Case 2229
                    'Selected - Yes. Pre-tool called from Docker click or Rt Mse button.
                    'This adjusts the 2d 'blends' notches to the new shape.
                    If CheckForSelected() = True Then
                        bReturnVal = gActiveCAD.FirstSelected(glEHandle0)
                        ' Index 0 gives gdpP0 the base point of the first selected object before
                        ' the docker opens.
                        Call GetPointBP(glEHandle0, 0, gdpP0)
                        gdpP0.X = gdpP0.X
                        gdpP0.Y = gdpP0.Y
                        'Scale notches
                        'dropdown menu directs the program to several routines that
                        'scale, check notch, cut notch, castle notch, etc
                        CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str1201
                    End If

                Case 2053
                    'Adjusts the control of the distance of the line.
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    gActiveCAD.UserTool(4)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    iRotateDirection = -1
                    lblCmd.Text = My.Resources.str400

                Case 2223
                    'Selected - No. Pre-tool called from Docker click or Rt Mse button.
                    ' If something is selected can proceed. If nothing is selected, execute the tool.
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    gActiveCAD.UserTool(1)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    iSlashDirection = -1
                    lblCmd.Text = My.Resources.str1250

                Case 2226
                    'Selected - No. Pre-tool called from Docker click or Rt Mse button.
                    ' If something is selected can proceed. If nothing is selected, execute the tool.
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    gActiveCAD.UserTool(2)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    iSlashDirection = -1
                    lblCmd.Text = My.Resources.str1240

                Case 2240
                    'Selected - No. Pre-tool called from Docker click or Rt Mse button.
                    ' If something is selected can proceed. If nothing is selected, execute the tool.
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    gActiveCAD.UserTool(4)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str1401

                Case 2243
                    'Selected - No. Pre-tool called from Docker click or Rt Mse button.
                    ' If something is selected can proceed. If nothing is selected, execute the tool.
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    gActiveCAD.UserTool(5) 'init the tooltype
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str1410

                Case 2131
                    'Selected - No. Pre-tool called from Docker click or Rt Mse button.
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    gActiveCAD.UserTool(4) 'init the tooltype
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str800

                Case 2082
                    'Selected-No check applied - pre tool
                    gActiveCAD.SaveDatabase()
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    gActiveCAD.UserTool(3) 'init the tooltype
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str450

                Case 2137
                    'Selected-No. Pre-tool called from Docker click or Rt Mse button.
                    If gbShowDocker Then
                        frmDocker.cmdMTApply.PerformClick()
                    Else
                        lblCmd.Text = My.Resources.str830
                        CADMouseEvents.ShowDocker()
                    End If

                Case 2195
                    lblCmd.Text = My.Resources.str1120
                    CADMouseEvents.ShowDocker()

                Case 2110
                    gActiveCAD.TrimTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str500

                Case 2160
                    'Selected-No. Executes from menu. If nothing is selected, can proceed to execute the tool.
                    If gbShowDocker Then
                        frmDocker.cmdOFApply.PerformClick()
                    Else
                        CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str900
                    End If

                Case 2219
                    'Selected - Yes. Pre-tool called from Docker click or Rt Mse button.
                    If CheckForSelected() = True Then
                        ' The database is saved before the docker opens. Tool 2082 does the same
                        ' before its user tool starts.
                        gActiveCAD.SaveDatabase()
                        CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str905
                    End If

                Case 2182
                    'Selected-No check applied.
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    CADMouseEvents.ShowDocker()

                Case 2228
                    'Selects all for use in deleting and scaling
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    bReturnVal = gActiveCAD.SelectAll()
                    CADMouseEvents.ShowDocker()
                    lblCmd.Text = My.Resources.str1150

                Case 2150
                    'Selected-Yes. "Continue with Delete Override?"
                    If CheckForSelected() = True Then
                        ' BeginOperation is called before the user tool starts. The matching end
                        ' is handled outside this routine.
                        gActiveCAD.BeginOperation()
                        glClickCount = 0   'Click count for undo
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str911
                    End If

                Case 2193
                    'this can only be executed from an adjustment of the blend bar
                    glClickCount = 0   'Click count for undo
                    glEHandle0 = 0
                    CADMouseEvents.ShowDocker()

                Case 2001
                    'Selected-Yes
                    If CheckForSelected() = True Then
                        'The drawing scale is based on the calculation provided and the length
                        'of the selected object on the sketch pattern.
                        'The scale factor is selected based on the length of the object on the
                        'sketch pattern and the length of the object that user inputs in inches
                        'Process Commands. Only run if something is selected and do not execute anything if nothing is selected.
                        Call GetCounter()
                        glClickCount = 0   'Click count for undo
                        gActiveCAD.UserTool(4) 'init the tooltype
                        glToolID = gActiveCAD.GetCurrentToolId()
                        'VB program displays object length and a textbox.  User then enters
                        'a length in inches that will be applied to the object length.
                        lblCmd.Text = My.Resources.str101
                    End If

                Case 2002
                    If CheckForSelected() = True Then
                        'Process Commands. Only run if something is selected and do not execute anything if nothing is selected.
                        Call GetCounter()
                        glClickCount = 0   'Click count for undo
                        gActiveCAD.UserTool(2) 'init the tooltype
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str105
                    End If

                Case 2003
                    If CheckForSelected() = True Then
                        'Process Commands. Only run if something is selected and do not execute anything if nothing is selected.
                        Call GetCounter()
                        glClickCount = 0   'Click count for undo
                        gActiveCAD.UserTool(2) 'init the tooltype
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str107
                    End If

                Case 2260
                    If gbUnAlignSelected = True Then
                        ' This re-selects the giEntityCount handles last stored in gTempEHandles
                        ' by GetCounter or GetSortedEntityCounter.
                        For ctr As Integer = 0 To giEntityCount - 1
                            bReturnVal = gActiveCAD.SetSelected(gTempEHandles(ctr), True)
                        Next
                        gActiveCAD.RedrawTool()
                        CADMouseEvents.ShowDocker()
                    Else
                        sMsg = "There is nothing to unalign."
                        Call CustomBox(sMsg, 1)
                    End If

                Case 2136
                    'measure the distance between points
                    'reset is in the EndOperation
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.MeasureDistanceTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str815
                    CADMouseEvents.ShowDocker()

                Case 2130
                    'measure the angle between points
                    'reset is in the EndOperation
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.MeasureAngleTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str826
                    CADMouseEvents.ShowDocker()

                Case 2138
                    'measure the distance between points
                    'reset is in the EndOperation
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.MeasureXYTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str820
                    CADMouseEvents.ShowDocker()

                Case 2242
                    'Selected-No. Always allow the tool to be executed.
                    glCurrUserTool = 2242
                    frmTapeMeas.Show()

                Case 2231
                    'Extend the last segment of a line
                    'This sub allows the operator to select a line object and extend it.
                    glClickCount = 0   'Click count for undo
                    gActiveCAD.UserTool(2) 'init the tooltype
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str1295

                Case 2034
                    'this section puts the construction points & the handle
                    'points on the screen
                    gbConstPoints = gActiveCAD.GetConstructionPoint()
                    If gbConstPoints = False Then
                        'currently off. turn it on and show 'handle' points
                        gActiveCAD.SetConstructionPoint(True)
                        gActiveCAD.SetHandlePoint(True)
                    Else
                        'currently on. turn it off and remove 'handle' points
                        gActiveCAD.SetConstructionPoint(False)
                        gActiveCAD.SetHandlePoint(False) 'remove from picking
                    End If
                    gActiveCAD.RedrawTool()
                    'p-reset menu tool and help string
                    glCurrUserTool = 0
                    lblCmd.Text = String.Empty

                Case 2050
                    CADMouseEvents.ShowDocker()

                Case 2030
                    'Selected-No
                    frmCalc.Show()

                Case 1062
                    'Selected-Yes. A symbol must be selected
                    bReturnVal = gActiveCAD.FirstSelected(lEHandle0)
                    ' Only the first selected object is checked. Kind 14 is the symbol kind, as
                    ' the message and GetSelectedObjectProperties show.
                    lType = gActiveCAD.GetKind(lEHandle0)
                    If lType <> 14 Then
                        sMsg = "Please select a symbol to fill."
                        Call CustomBox(sMsg, 1)
                        Exit Sub
                    End If
                    CADMouseEvents.ShowDocker()

                Case 2164
                    CADMouseEvents.ShowDocker()

                Case 2032
                    'Selected-Yes-refresh off - must pick object first
                    If CheckForSelected() = True Then
                        CADMouseEvents.ShowDocker()
                    End If

                Case 2162
                    glCurrUserTool = 2162
                    CADMouseEvents.ShowDocker()

                Case 1073
                    glCurrUserTool = 1073
                    CADMouseEvents.ShowDocker()

                Case 2161
                    If CheckForSelected() Then
                        frmObjectInfo.ShowDialog()
                        lblCmd.Text = String.Empty
                    End If

                Case 2100
                    CreateLayoutBlocks()

                Case 2101
                    gActiveCAD.ExplodeTool()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    gActiveCAD.PurgeErased()
                    glCurrUserTool = 0
                    lblCmd.Text = String.Empty

                Case 1072
                    frmCalcScale.Show()
                    lblCmd.Text = My.Resources.str1202

                Case 1055
                    frmPatternViewer.ShowDialog()

                Case 1063
                    Call CADMouseEvents.ShowDocker()

                Case 1076
                    DrawGrid()

                Case 1077
                    sMsg = "This command cannot be undone.  Remove grid from drawing?"
                    iResponse = CustomBox(sMsg, 2)
                    If iResponse = 2 Then
                        DeleteGrid()
                    End If

                Case 4004
                    CADMouseEvents.ShowDocker()

                Case 4000
                    CADMouseEvents.ShowDocker()

                Case 4001
                    If CheckForSelected() = True Then
                        glToolID = gActiveCAD.GetCurrentToolId()
                        SelectionFilter()
                    End If

                Case 4002
                    If CheckForSelected() = True Then
                        glToolID = gActiveCAD.GetCurrentToolId()
                        SelectionFilter()
                    End If

            End Select

            ' Every tool that reaches this point gets a final redraw, including tools that already
            ' redrew.
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors are logged without a dialog, and the tool state is left as the failed case
            ' set it.
            GeneralErrorNoDialog(strMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the current tool may not run yet. With nothing selected, tools 2121,
    ''' 2124, 2215, 2230, 2032, 2035 and 2161 stay active so the user can select while the tool is
    ''' active. Any other tool is reset to 0. Tool 2219 also needs at least two selected objects.
    ''' </summary>
    Friend Function CheckForSelected() As Boolean
        'Purpose: check if something is selected before a tool is executed
        'Accepts: none
        'Returns: true or false
        ' canProceed: false if user is not allowed to perform task
        ' true allowed to perform task

        'TRUE if it's OK, and FALSE if it's not allowed (will it be executed?)
        Dim canProceed As Boolean = True
        Try
            If gActiveCAD.IsAnythingSelected = False Then
                Select Case glCurrUserTool
                    'the following tools must come before the generic select message below.
                    Case 2121, 2124, 2215, 2230
                        'a tool is the active tool. Allow for selecting within the actime tool
                        lblCmd.Text = My.Resources.str2000
                        canProceed = False
                    Case 2032, 2035, 2161
                        lblCmd.Text = My.Resources.str2000
                        canProceed = False
                    Case Else
                        canProceed = False
                        lblCmd.Text = "Please select object(s) first and then choose the tool."
                        glCurrUserTool = 0
                End Select
            Else
                Select Case glCurrUserTool
                    Case 2219
                        'tests for more than 1 object selected. 
                        Dim lENumObjects As Long = gActiveCAD.GetSelectionCount()
                        If lENumObjects < 2 Then
                            sMsg = "Please select two or more adjoining objects."
                            Call CustomBox(sMsg, 1)
                            canProceed = False
                        End If
                End Select
            End If

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(strMethodName, ex)
        End Try

        ' If an exception is raised, canProceed keeps its last value, which is True unless a
        ' branch had already cleared it.
        Return canProceed
    End Function

    ''' <summary>
    ''' Returns how many selected objects are of kind 7 (text). When the count is exactly 1, that
    ''' object's handle goes into glEHandle0 and its base point into gdpP0. Otherwise these globals
    ''' are left unchanged.
    ''' </summary>
    Friend Function GetSelectedTextCount() As Integer
        'Counts the number of selected text objects # of lines of text
        'in view.  Gets data for one text object if # = 1.  This function
        'accounts for any object selected or symbol with mulitple text fields
        'selected in the view.
        Dim bRetVal As Boolean
        Dim lHandle As Long
        Dim lType As Long

        Dim iTextFieldCount As Integer
        Dim iSelectCount As Integer = gActiveCAD.GetSelectionCount

        bRetVal = gActiveCAD.First(lHandle)
        bRetVal = gActiveCAD.FirstSelected(lHandle)
        While bRetVal
            lType = gActiveCAD.GetKind(lHandle)
            If lType = 7 Then iTextFieldCount += 1
            bRetVal = gActiveCAD.NextSelected(lHandle)
        End While

        'get properties for the single object which is the first selected.
        'Note: only symbols selected with a single text object field are
        'counted and are drawn in the viewer when the laysi is hovered over in the viewer
        If iTextFieldCount = 1 Then
            bRetVal = gActiveCAD.FirstSelected(lHandle)
            While bRetVal
                lType = gActiveCAD.GetKind(lHandle)
                If lType = 7 Then
                    glEHandle0 = lHandle
                    Call GetPointBP(lHandle, 0, gdpP0)
                    Exit While
                End If
                bRetVal = gActiveCAD.NextSelected(lHandle)
            End While

        End If

        Return iTextFieldCount

    End Function

    ''' <summary>
    ''' Saves the current drawing properties in TempObj, then sets the trace properties: magenta,
    ''' width 3, style 0, type 14, layer 90. ResetTraceMode restores them from TempObj.
    ''' </summary>
    Private Sub SetTraceMode()
        'Sets up environment for trace mode
        gbTraceMode = True

        TempObj.Color = Obj.Color
        TempObj.Width = Obj.Width
        TempObj.Style = Obj.Style
        TempObj.Layer = Obj.Layer
        TempObj.Type = Obj.Type

        Obj.Color = Color.Magenta
        Obj.Width = 3
        Obj.Style = 0
        Obj.Type = 14
        Obj.Layer = 90

        sbColorEdit.EditValue = Obj.Color
        sbcboWidth.EditValue = Obj.Width
        sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())
        sbcboType.EditValue = GetLineType(Obj.Type)

        gActiveCAD.SetColor(-1, Obj.Color)
        ' The engine is given Obj.Width + 1 here. ResetTraceMode and ResetObjectProperties use the
        ' same offset, so keep all three in step.
        gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
        gActiveCAD.SetLineType(-1, Obj.Style)
        gActiveCAD.SetLayer(-1, Obj.Layer)

        'The user can adjust the transparancy of the HS/DA database by adjuting the
        'shading bar. If the user wants to trace over the image, lock the layer.
        If gActiveCAD.GetLayerHasData(89) = True Then
            'Set the layer lock to prevent selecting the image layer
            gActiveCAD.SetLayerLock(89, True)
        End If

    End Sub

    ''' <summary>
    ''' Depends on TempObj still holding what SetTraceMode saved. MatchObjects also writes TempObj,
    ''' so matching properties while in trace mode changes what is restored here.
    ''' </summary>
    Private Sub ResetTraceMode()
        'Purpose:  delete image before leaving trace mode. Need a check to see if
        'there is an image in the pattern.
        'reset layer lock so user can select 89 again.
        If gActiveCAD.GetLayerHasData(89) = True Then gActiveCAD.SetLayerLock(89, False)

        'return to other object property when user selects trace button a 2nd time
        Obj.Color = TempObj.Color
        Obj.Width = TempObj.Width
        Obj.Style = TempObj.Style
        Obj.Type = TempObj.Type
        Obj.Layer = TempObj.Layer

        sbColorEdit.EditValue = Obj.Color
        sbcboWidth.EditValue = Obj.Width
        sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())
        sbcboType.EditValue = GetLineType(Obj.Type)

        gActiveCAD.SetColor(-1, Obj.Color)
        gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
        gActiveCAD.SetLineType(-1, Obj.Style)
        gActiveCAD.SetLayer(-1, Obj.Layer)

        If gActiveCAD.GetLayerHasData(89) = True Then 'image exists
            'Delete the image
            sMsg = "Delete the image?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                'set up a selection filter to find only the background image
                bReturnVal = gActiveCAD.SetSelectionFilter(-1, 89, -1, -1, -1)
                If bReturnVal = True Then gActiveCAD.SetSelectionFilterActive(True)
                bReturnVal = gActiveCAD.SelectAll()
                If bReturnVal Then gActiveCAD.EraseSelected()
                gActiveCAD.RedrawTool()
                gActiveCAD.ClearSelectionFilter()   'reset flag to false
                gActiveCAD.SetSelectionFilterActive(False)   'reset flag to false
            End If
        End If

    End Sub

    ''' <summary>
    ''' Restores the properties saved in TempObj by MatchObjects or SetTraceMode to the bar editors
    ''' and the engine defaults.
    ''' </summary>
    Private Sub ResetObjectProperties()
        'matchproperties tool based on PDSW alter property command
        gbMatchObject = True

        'return to previous object property when user selects a tool
        Obj.Color = TempObj.Color
        Obj.Width = TempObj.Width
        Obj.Style = TempObj.Style
        Obj.Type = TempObj.Type
        Obj.Layer = TempObj.Layer

        sbColorEdit.EditValue = Obj.Color
        sbcboWidth.EditValue = Obj.Width
        sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())
        sbcboType.EditValue = GetLineType(Obj.Type)

        gActiveCAD.SetColor(-1, Obj.Color)
        gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
        gActiveCAD.SetLineType(-1, Obj.Style)
        gActiveCAD.SetLayer(-1, Obj.Layer)

        gbMatchObject = False
    End Sub

    ''' <summary>
    ''' Copies the layer, width, style and color of the first selected object into Obj and the
    ''' engine defaults. The previous values go to TempObj first so tool 1078 can restore them.
    ''' Obj.Type is not changed.
    ''' </summary>
    Private Sub MatchObjects()
        Dim lEhandle As Long = -1
        Dim bReturnVal As Boolean
        Dim lType As Long
        Dim sType As String
        Dim lR As Long = -1, lG As Long = -1, lB As Long = -1
        If CheckForSelected() = True Then
            bReturnVal = gActiveCAD.First(lEhandle)
            bReturnVal = gActiveCAD.FirstSelected(lEhandle)
            lType = gActiveCAD.GetKind(lEhandle)
            ' Symbols (kind 14) are rejected. This exit leaves the selection and gbMatchObject
            ' unchanged.
            If lType = 14 Then
                sMsg = "Please select an object that is not grouped."
                Call CustomBox(sMsg, 1)
                Exit Sub
            Else
                gbMatchObject = True

                TempObj.Color = Obj.Color
                TempObj.Width = Obj.Width
                TempObj.Style = Obj.Style
                TempObj.Layer = Obj.Layer
                TempObj.Type = Obj.Type
            End If

            Dim lLayer As Long = gActiveCAD.GetLayer(lEhandle)
            Dim lWidth As Long = gActiveCAD.GetLineWidth(lEhandle)
            Dim lStyle As Long = gActiveCAD.GetLineType(lEhandle)
            gActiveCAD.GetColorRGB(lEhandle, lR, lG, lB)
            ' FromArgb gives an opaque color and raises ArgumentException if a component lies
            ' outside 0 to 255.
            Obj.Color = System.Drawing.Color.FromArgb(CInt(lR), CInt(lG), CInt(lB))
            Obj.Width = CInt(lWidth) - 1
            Obj.Style = CInt(lStyle)
            Obj.Layer = CInt(lLayer)

            ' The type combo is filled from the object's layer number, not from Obj.Type.
            sType = GetLineType(CInt(lLayer))

            gActiveCAD.SetLayer(-1, lLayer)
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, lWidth)
            gActiveCAD.SetLineType(-1, lStyle)

            sbcboWidth.EditValue = Obj.Width
            sbColorEdit.EditValue = Obj.Color
            sbcboType.EditValue = sType
            sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())

            ' The source object is deselected so the next tool starts with an empty selection.
            bReturnVal = gActiveCAD.DeSelectAll()

            gbMatchObject = False

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Copies the selected handles into gTempEHandles and sets giEntityCount. It returns 0 if an
    ''' error is raised.
    ''' </summary>
    Friend Function GetCounter() As Integer
        'Purpose: Finds the number of entities and their handles into array
        '     prior to an operation that will change the selected objects
        '     depletes the number of items in the selection buffer.
        'Accepts: none
        'Returns: The number of selected items

        Dim handle As Long
        Dim counter As Integer
        Dim item As Long
        Try
            counter = CInt(gActiveCAD.GetSelectionCount)

            ' ReDim without Preserve discards the previous handles. The array gets counter + 1
            ' slots: with 3 objects selected, indexes 0 to 3 exist and only 0 to 2 are filled.
            ReDim gTempEHandles(0 To counter)

            bReturnVal = gActiveCAD.FirstSelected(handle)
            ' If FirstSelected fails, the array stays all zero but giEntityCount is still set to
            ' the selection count.
            If bReturnVal = True Then
                For item = 0 To counter - 1
                    'This array will hold the handles for the selected entities
                    gTempEHandles(CInt(item)) = handle
                    bReturnVal = gActiveCAD.NextSelected(handle)
                Next
            End If

            'the number of entities to be changed.
            giEntityCount = counter

            'return number of entities
            GetCounter = counter

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(strMethodName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Like GetCounter, but the handles are taken in the order SortSelected returns them. The count
    ''' comes from SortSelected's own argument, not from the selection count.
    ''' </summary>
    Friend Function GetSortedEntityCounter() As Integer
        'fills an array with the count & handles of entities
        'entities sorted by weigth from biggest to smallest (used for a buttons functions)
        Dim handle As Integer
        Dim counter As Long = 0
        Dim item As Long
        Dim sortedEntities As ArrayList
        Try
            ' Here handle holds the selection count, not an entity handle. It only sizes the
            ' array.
            handle = CInt(gActiveCAD.GetSelectionCount)
            ReDim gTempEHandles(0 To handle)

            sortedEntities = gActiveCAD.SortSelected(counter)

            If counter > 0 Then
                For item = 0 To counter - 1
                    gTempEHandles(CInt(item)) = CLng(sortedEntities(CInt(item)))
                Next
            End If

            'the total number of polys to flip
            giEntityCount = CInt(counter)

            'return number of entities
            GetSortedEntityCounter = CInt(counter)

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(strMethodName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Writes the status line. With one object selected it shows kind-specific details. With
    ''' several it shows their combined length. With none it clears the line. gdPasteLength receives
    ''' the same rounded length that is shown.
    ''' </summary>
    Friend Sub GetSelectedObjectProperties()
        ' Gets properties of the first object selected only for the status bar
        Dim bReturnVal As Boolean
        Dim lEHandle0 As Long = -1
        Dim lCount As Integer

        Dim lType As Long
        Dim sObjDesc As String = String.Empty
        Dim dLength As Double
        Dim dLength1 As Double
        Dim dLength2 As Double
        Dim dLength3 As Double
        Dim dHeight As Double
        Dim sText As String
        Dim dAngle As Double
        Dim sFont As String
        Dim lLayer As Long
        Dim sSNName As String
        Dim dpSymbol As Point2d
        Dim dSymbolAngle As Double
        Dim dLengthOfSelectObjects As Double
        Dim sObj As String = String.Empty
        Dim sObjLength As String

        Dim sCompleteStatement As String = String.Empty

        Try
            lCount = CInt(gActiveCAD.GetSelectionCount)

            If lCount = 1 Then ' Get properties for the 1 selected object
                bReturnVal = gActiveCAD.First(lEHandle0)
                bReturnVal = gActiveCAD.FirstSelected(lEHandle0)

                'Get properties for the 1 selected object
                'loop in 'true' only undeleted items
                Do Until bReturnVal = False
                    lType = gActiveCAD.GetKind(lEHandle0)
                    lLayer = gActiveCAD.GetLayer(lEHandle0)

                    'gActiveCAD.GetLayer returns the layer of the 1st entity of the symbol.
                    Select Case lType
                        Case 1
                            sText = "Line"
                            'This statement overrides the predefined types of line types discovered when iterating through
                            'predefined types, i.e. union tool.
                            sObjDesc = GetObjectType(lLayer) 'the function returns a string of nothing if nothing is selected

                            bReturnVal = gActiveCAD.EntityLength(lEHandle0, dLength)
                            ' Length is scaled by dUnits and rounded to RoundUnits digits. For
                            ' example, 12.3456 with dUnits 1 and 2 digits shows 12.35. Math.Round
                            ' rounds halves to even, so 2.125 becomes 2.12.
                            dLength = System.Math.Round(dLength * udtGlobal.dUnits, udtGlobal.RoundUnits)
                            gdPasteLength = dLength
                            sObj = "Object: " & sText & ", "
                            If sObjDesc <> String.Empty Then sObj &= "Type: " & sObjDesc & ", "
                            sObjLength = "Length: " & CStr(dLength)
                            sCompleteStatement &= sObj & sObjLength
                            lblCmd.Text = sCompleteStatement

                        Case 8
                            sText = "Arc"
                            sObjDesc = GetObjectType(lLayer)

                            bReturnVal = gActiveCAD.EntityLength(lEHandle0, dLength)
                            dLength = System.Math.Round(dLength * udtGlobal.dUnits, udtGlobal.RoundUnits)
                            gdPasteLength = dLength
                            sObj = "Object: " & sText & ", "
                            If sObjDesc <> String.Empty Then sObj &= "Type: " & sObjDesc & ", "
                            sObjLength = "Length: " & CStr(dLength)
                            sCompleteStatement &= sObj & sObjLength
                            lblCmd.Text = sCompleteStatement

                        Case 3
                            sText = "Circle"
                            sObjDesc = GetObjectType(lLayer)

                            bReturnVal = gActiveCAD.EntityLength(lEHandle0, dLength)
                            dLength = System.Math.Round(dLength * udtGlobal.dUnits, udtGlobal.RoundUnits)
                            gdPasteLength = dLength
                            sObj = "Object: " & sText & ", "
                            If sObjDesc <> String.Empty Then sObj &= "Type: " & sObjDesc & ", "
                            sObjLength = "Circumference: " & CStr(dLength)
                            sCompleteStatement &= sObj & sObjLength
                            lblCmd.Text = sCompleteStatement

                        Case 2
                            sText = "Point"
                            sObj = "Object: " & sText & ", "
                            If sObjDesc <> String.Empty Then sObj &= "Type: " & sObjDesc & ", "
                            sCompleteStatement &= sObj
                            lblCmd.Text = sCompleteStatement

                        Case 125
                            sText = "Raster Image"
                            sObj = "Object: " & sText
                            sCompleteStatement &= sObj
                            lblCmd.Text = sCompleteStatement

                        Case 7
                            dAngle = gActiveCAD.GetTextAngle(lEHandle0)
                            dAngle = System.Math.Round(RAD2DEG(dAngle), 1)
                            dHeight = gActiveCAD.GetTextHeight(lEHandle0)
                            sFont = gActiveCAD.GetTextFont(lEHandle0)
                            sObjDesc = GetObjectType(lLayer)
                            sText = "Text"
                            sObj = "Object: " & sText & ", " & "Font: " & sFont & ", " & "Angle: " & CStr(dAngle) & ", " & "Height: " & CStr(dHeight)
                            ' Text details replace anything already built rather than adding to
                            ' it.
                            sCompleteStatement = sObj
                            lblCmd.Text = sCompleteStatement

                        Case 102
                            sText = "Curve"
                            sObjDesc = GetObjectType(lLayer)
                            bReturnVal = gActiveCAD.EntityLength(lEHandle0, dLength)
                            dLength = System.Math.Round(dLength * udtGlobal.dUnits, udtGlobal.RoundUnits)
                            gdPasteLength = dLength
                            sObj = "Object: " & sText & ", "
                            sObjLength = "Length: " & CStr(dLength)
                            sCompleteStatement &= sObj & sObjLength
                            lblCmd.Text = sCompleteStatement

                        Case 14

                            ' Symbols on layer 99 and above add nothing, so the label shows
                            ' whatever was built so far. Layers 50 to 69 are shown as a pattern
                            ' with the layer name.
                            If lLayer < 99 Then
                                If lLayer > 49 And lLayer < 70 Then
                                    Dim sName As String = gActiveCAD.GetSymbolName(lEHandle0)
                                    Dim strl As String = gActiveCAD.GetLayerName(lLayer)
                                    sCompleteStatement = sCompleteStatement & "Pattern Name: " & sName & ", " & strl
                                Else
                                    sText = "Symbols"

                                    Call GetPointBP(lEHandle0, 0, dpSymbol)
                                    sSNName = gActiveCAD.GetSymbolName(lEHandle0)
                                    dSymbolAngle = gActiveCAD.GetSymAngle(lEHandle0)
                                    ' The angle is converted to degrees and rounded to a whole
                                    ' number. Values above 360 are reduced once, so 361 shows as 1
                                    ' and 360 stays 360.
                                    dSymbolAngle = RAD2DEG(dSymbolAngle)
                                    dSymbolAngle = System.Math.Round(dSymbolAngle)
                                    If dSymbolAngle > 360 Then dSymbolAngle -= 360
                                    sCompleteStatement &= "Symbol Name: " & sSNName & ", Angle: " & CStr(dSymbolAngle)
                                End If
                            End If
                            lblCmd.Text = sCompleteStatement

                    End Select
                    bReturnVal = gActiveCAD.NextSelected(lEHandle0)
                Loop
            ElseIf lCount > 0 Then
                ' If lCount = 0 then just let the last status bar statement stand
                bReturnVal = gActiveCAD.FirstSelected(lEHandle0)

                ' The loop runs exactly lCount times and steps with NextSelected whatever it
                ' returns.
                For counter As Integer = 0 To lCount - 1
                    'do the action on all selected objects
                    'Loop in 'true' only undeleted items
                    lType = gActiveCAD.GetKind(lEHandle0)

                    ' Need to check that the filter is on lines only
                    If lType = 1 Then
                        bReturnVal = gActiveCAD.EntityLength(lEHandle0, dLength1)
                        dLength2 = 0
                        dLength3 = 0

                    ElseIf lType = 8 Then
                        bReturnVal = gActiveCAD.EntityLength(lEHandle0, dLength2)
                        dLength1 = 0
                        dLength3 = 0

                    ElseIf lType = 102 Then
                        bReturnVal = gActiveCAD.EntityLength(lEHandle0, dLength3)
                        dLength1 = 0
                        dLength2 = 0
                    End If

                    If lType = 1 Or lType = 8 Or lType = 102 Then
                        dLengthOfSelectObjects += dLength1 + dLength2 + dLength3
                    End If

                    bReturnVal = gActiveCAD.NextSelected(lEHandle0)
                Next
                ' Rounding is applied to the total, not to each object. Two lines of 1.004 with 2
                ' digits show 2.01, where rounding each line first would give 2.00.
                dLengthOfSelectObjects = System.Math.Round(dLengthOfSelectObjects * udtGlobal.dUnits, udtGlobal.RoundUnits)
                gdPasteLength = dLengthOfSelectObjects

                lblCmd.Text = "Length of selected objects = " & dLengthOfSelectObjects

            ElseIf lCount = 0 Then ' No items are selected
                lblCmd.Text = String.Empty
            End If

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(strMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a layer number to the name shown after "Type:". An empty string makes callers leave
    ''' "Type:" out. An unlisted layer returns its own number as text, so 33 gives "33".
    ''' </summary>
    Friend Function GetObjectType(ByVal lELayer As Long) As String
        Select Case lELayer
            Case 1 'LCCT 'Cut line type
                Return "Cut Line"

            Case 14 'LCSWL 'Sewline type
                Return "Sew Line"

            Case 8 'LCINTLTL
                Return "Internal Line"

            Case 11 'LCINTCOTL 'Internal cutout type
                Return "Cut Out"

            Case 40 'LCDRT 'Dart line type
                Return "Dart Leg"

            Case 7 'LCGL 'Grainline type
                Return "Grainline"

            Case 17 'LCBL
                Return "Bias Grainline"

            Case 6 'LCML 'Mirror line type
                Return "Mirror Line"

            Case 49 'LCFL
                Return "Foldline"

            Case 5 'LCGCL 'Grade ref line type
                Return "Grade Ref Line"

            Case 9 'LCSTCH
                Return "Stripe Line"

            Case 10 'LCPLD
                Return "Plaid Line"

            Case 4 'LCNTCH 'Notch type
                Return "Notch"

            Case 13 'LCDRLH
                Return "Drill Hole"

            Case 16 'LCSMBL
                Return "Symbol"

            Case 15 'LCTEXT
                Return "Text"

            Case 18
                Return String.Empty

            Case 42
                Return "Alter"

            Case 43
                Return "Client"

            Case 47
                Return "Rules"

            Case 48
                Return "Specification"

            Case 41, 46
                Return String.Empty

            Case 80 'T Notch
                Return "T Notch"

            Case 81 'Castle Notch
                Return "Castle Notch"

            Case 82 'Check Notch
                Return "Check Notch"

            Case 83 'U Notch
                Return "U Notch"

            Case 84 'Valid Boundary
                Return "Valid Boundary"

            Case 85
                Return "Valid Internal Line"

            Case 86
                Return "Valid Internal Cut Out"

            Case 87
                Return "Valid Sewline"

            Case 89
                Return "Image"

            Case 88, 90
                Return String.Empty

            Case Else
                Return CStr(lELayer)

        End Select

    End Function

    ''' <summary>
    ''' Runs the zoom tool held in glCurrZoomTool. The status text is cleared only when no user tool
    ''' is active, so a running tool's prompt stays on screen.
    ''' </summary>
    Friend Sub ProcessZoomCommands()
        'Purpose: ProcessZooms zoom commands
        'Accepts: none
        'Returns: none

        Select Case glCurrZoomTool
            Case 2270
                gActiveCAD.ZoomAllTool()
                glCurrZoomTool = 0

                ' reset the display to a neutral state.
                If glCurrUserTool = 0 Then lblCmd.Text = String.Empty

            Case 2273
                ' glCurrZoomTool is not reset here, unlike the other zooms, so the window zoom
                ' stays active until the window is picked.
                gActiveCAD.ZoomWindowTool()
                lblCmd.Text = My.Resources.str1600

            Case 2271
                gActiveCAD.ZoomInTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0

                'reset the display to a neutral state.
                If glCurrUserTool = 0 Then lblCmd.Text = String.Empty

            Case 2272
                gActiveCAD.ZoomOutTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0

                ' reset the display to a neutral state.
                If glCurrUserTool = 0 Then lblCmd.Text = String.Empty

            Case 2274
                gActiveCAD.ZoomPreviousTool()
                'redraw screen
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0

                ' reset the display to a neutral state.
                If glCurrUserTool = 0 Then lblCmd.Text = String.Empty

            Case 2277
                gActiveCAD.ZoomSelectedTool()
                'redraw screen
                gActiveCAD.RedrawTool()
                'issue reset commands
                glCurrZoomTool = 0

                ' reset the display to a neutral state.
                If glCurrUserTool = 0 Then lblCmd.Text = String.Empty
        End Select

        ' The screen is always redrawn at the end, even for zooms that already redrew.
        gActiveCAD.RedrawTool()

    End Sub

End Module
