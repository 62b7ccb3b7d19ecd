' Dispatches editor commands identified by numeric tool ids held in glCurrUserTool and
' glCurrZoomTool, and keeps a ring of numbered undo snapshot files. TrackUndo runs first for a
' user tool: it saves a snapshot for undoable ids, records the tool, and then hands control to
' ProcessCommands. ProcessCommands either finishes a command at once, resetting glCurrUserTool to
' 0, or starts an interactive engine tool and leaves the id set. Most commands that act on a
' selection pass through CheckForSelected. GetCounter and GetSortedEntityCounter fill the shared
' gTempEHandles array. MatchObjects, command 1078 and the trace-mode pair all read or write the
' shared Obj and TempObj attribute sets.
Imports System.Reflection.MethodBase
Imports CADEngineCameo.NET
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Module modEditorCommands
	
	''' <summary>
	''' sMsg and iResponse are module-wide scratch for the text passed to CustomBox and the value it
	''' returns. Every routine overwrites them, so no value carries from one call to the next.
	''' </summary>
	Dim sMsg As String = ""
	Dim iResponse As Integer = 0
	''' <summary>
	''' Within this module it is only assigned in the 2198 branch of ProcessCommands, where it is
	''' set to -1 just before UserTool(2) starts.
	''' </summary>
	Dim iRotateDirection As Integer = 0
	''' <summary>
	''' TrackUndo and ResetTraceMode write their results to this module-level holder. MatchObjects
	''' declares a local variable of the same name, which hides this one inside that routine.
	''' </summary>
	Dim bReturnVal As Boolean = False
	''' <summary>
	''' Holds the snapshot path that the undo command (2163) reloads. It is built from the same
	''' folder and TempUndo prefix that TrackUndo writes to.
	''' </summary>
	Dim sUndoFileName As String = ""


   '********************************************************************************************
   '    Routine:  TrackUndo
   ' 
   '    Description:  This routine tracks each change to the drawing.
   '                  Modules called BEFORE current tool operation:
   '                  -FileTools.OpenDrawing
   '                  -FileTools.SaveEditorFileAs
   '                  -FileTools.ClearCurrentDrawing
   '                  Modules called AFTTER current tool operation:
   '                  -TimerStuff.AutoSaveTDR
   '********************************************************************************************

    Friend Sub TrackUndo()

        Try
            ' Tool 0 means no command is pending, so neither a snapshot nor a dispatch happens.
            If glCurrUserTool = 0 Then
                Exit Sub
            End If

            Dim sFileName As String

            ' Saving program state and saving to appropriate temp directory
            Select Case glCurrUserTool

                ' These ids fall through with no snapshot, so the undo level does not move. Most
                ' of the numbers match the zoom ids in ProcessZoomCommands. 2139 is also cleared
                ' to 0 further down instead of being dispatched.
                Case 1066, 2139, 2220 To 2222, 2270 To 2274, 2277  'Not undoable

                ' These ids only close an open docker and take no snapshot, and undo (2163) is
                ' among them. If undo took a snapshot, it would write the current state to
                ' TempUndoN and raise the level to N+1. Its own decrement would then reload that
                ' same file, and nothing would be undone.
                Case 2030, 2034, 2050, 2054, 2080, 2081, 2086 To 2088, 2130, 2136, 2161, 2163, 2164, 2210, 2212, 2242
                    If gbShowDocker Then
                        CADMouseEvents.CloseDocker()
                    End If

                ' Id 2160 takes a snapshot like the default branch, but it neither closes the
                ' docker nor auto-saves. ProcessCommands then uses the still-open docker for this
                ' id.
                Case 2160
                    ' The file name carries the level before the increment. At level 3 the drawing
                    ' is written to TempUndo3.pat and the level becomes 4, so the undo branch,
                    ' which decrements first, reads TempUndo3.pat back.
                    sFileName = gsSystemPath & "\Contents\Undo\" & "TempUndo" & giUndoLevel & ".pat"
                    bReturnVal = gActiveCAD.SaveLAS(sFileName)

                    ' Levels run from 0 to 25. A snapshot taken at 25 wraps the level to 0 and
                    ' calls KillTempFiles, so undo history restarts. The tool id goes into
                    ' glPrevUndoTool only on the increment path, at the new level, so index 25
                    ' gets written when level 24 rises.
                    If giUndoLevel < 25 Then
                        giUndoLevel = giUndoLevel + 1
                        glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    ElseIf giUndoLevel = 25 Then
                        giUndoLevel = 0
                        KillTempFiles()
                    End If

                Case Else
                    'If the docker is open, close it and then save the file.
                    'Modified 11/16/2022
                    If gbShowDocker Then
                        CADMouseEvents.CloseDocker() 'Updates the objects at the docker is opened
                    End If

                    sFileName = gsSystemPath & "\Contents\Undo\" & "TempUndo" & giUndoLevel & ".pat"
                    bReturnVal = gActiveCAD.SaveLAS(sFileName)


                    ' Auto-save follows the snapshot and runs only when the drawing is not empty.
                    If Not gActiveCAD.IsDrawingEmpty Then
                        AutoSaveTDR()
                    End If

                    If giUndoLevel < 25 Then
                        giUndoLevel = giUndoLevel + 1
                        glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    ElseIf giUndoLevel = 25 Then
                        giUndoLevel = 0
                        KillTempFiles()
                    End If
            End Select

            ' This is set for every non-zero tool before dispatch, whether or not the tool is
            ' undoable.
            glPrevUserTool = glCurrUserTool

            ' 2139 is cleared here and never reaches ProcessCommands. Every other id runs there,
            ' including those that skipped the snapshot.
            Select Case glCurrUserTool
                Case 2139
                    glCurrUserTool = 0
                Case Else
                    ProcessCommands()
            End Select

        Catch ex As Exception
            ' Errors in this routine go to GeneralError. The other routines in this module use
            ' GeneralErrorNoDialog.
            Dim strModule As String = GetCurrentMethod.Name
            GeneralError(strModule, ex)
        End Try

    End Sub

   '********************************************************************************************
   '    Routine:  ProcessCommands
   ' 
   '    Description:  This routine processes user commands that are not within docker.
   '********************************************************************************************

    Friend Sub ProcessCommands()
        ' bEnabled never changes in this routine, so it acts as the constant True in the
        ' trace-mode toggle (2244).
        Dim bEnabled As Boolean = True
        Dim bRetVal As Boolean = False
        Dim sMessage As String = ""
        Dim lEHandle As Long = -1
        Dim lRData As Long = -1
        Dim lGData As Long = -1
        Dim lBData As Long = -1
        Dim sPathFile As String = ""
        Dim sSymbolName As String = ""

        Try
            ' ClearCommand is issued before every dispatch, whatever the id.
            gActiveCAD.ClearCommand()

            ' An id that matches no Case falls through to the redraw at the end. Branches that
            ' finish at once reset glCurrUserTool to 0 and blank lblCmd. Branches that start a
            ' tool leave the id set and store the engine's current tool id in glToolID.
            Select Case glCurrUserTool
                Case 1089
                    If CheckForSelected() Then
                        ChangePropertiesEvent(Obj.Width, Obj.Style, Obj.Color, True, True, True)
                    End If

                Case 2005
                    gActiveCAD.AutoPanTool()
                Case 1078
                    ' Restores the current attributes saved in TempObj, which MatchObjects and
                    ' SetTraceMode write. gbMatchObject stays True only while the status-bar
                    ' editors and engine defaults are rewritten.
                    gbMatchObject = True

                    Obj.Color = TempObj.Color
                    Obj.Width = TempObj.Width
                    Obj.Style = TempObj.Style
                    Obj.Type = TempObj.Type
                    Obj.Layer = TempObj.Layer

                    sbColorEdit.EditValue = Obj.Color
                    sbcboWidth.EditValue = Obj.Width
                    sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())

                    gActiveCAD.SetColor(-1, Obj.Color)
                    ' Obj.Width is kept one lower than the engine line width. An engine width of 3
                    ' is held as 2 and handed back here as 2 + 1.
                    gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
                    gActiveCAD.SetLineType(-1, Obj.Style)
                    gActiveCAD.SetLayer(-1, Obj.Layer)

                    gbMatchObject = False

                Case 2134
                    MatchObjects()

                Case 1071
                    ' Short or broken objects are removed before the empty-symbol check runs.
                    DeleteInvalidObjects()
                    DeleteEmptySymbolDefinitions()

                Case 1056
                    If CheckForSelected() Then
                        lblCmd.Text = "Snap to handle point for symbol."

                        ' The click counter and glEHandle0 are reset before UserTool(1) starts, so
                        ' the handle-point tool begins counting from zero.
                        glClickCount = 0
                        glEHandle0 = 0

                        gActiveCAD.UserTool(1)

                        glToolID = gActiveCAD.GetCurrentToolId()

                    End If

                Case 2070
                    If gActiveCAD.IsAnythingSelected() Then
                        gActiveCAD.EraseTool()
                        gActiveCAD.RedrawTool()
                    End If

                    glCurrUserTool = 0
                    lblCmd.Text = ""

                Case 2086
                    OpenDrawing()

                Case 2084
                    OpenDrawing()

                Case 2054
                    ClearCurrentDrawing()

                Case 2088
                    ' Saving is refused when gbRetailMode is False. The Exit Sub also skips the
                    ' final RedrawTool.
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode. Saving files has been disabled."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        ' Erased objects are purged and unused symbol definitions unloaded before
                        ' the emptiness test and the save.
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        If Not gActiveCAD.IsDrawingEmpty Then
                            If gsDrawingName = "Drawing 1" Then   ' First time saving.
                                SaveEditorFileAs()
                            Else
                                ' A drawing that already has a name is saved in place, at
                                ' udtFilePaths.CurrPath followed by that name.
                                sPathFile = udtFilePaths.CurrPath & gsDrawingName

                                bRetVal = gActiveCAD.SaveLAS(sPathFile)

                                ' A save resets undo history whether or not SaveLAS succeeded.
                                ' gbDrawingHasChanged is cleared only on success.
                                giUndoLevel = 0
                                KillTempFiles()

                                If bRetVal Then
                                    gbDrawingHasChanged = False
                                End If
                            End If

                        End If
                    End If

                Case 1090, 1091, 2080
                    ' These ids always go through Save As, even for a drawing that already has a
                    ' name.
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode. Saving files has been disabled."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()

                        If Not gActiveCAD.IsDrawingEmpty Then
                            SaveEditorFileAs()
                        End If
                    End If

                Case 2087
                    If gbRetailMode Then
                        ' The docker is shown before PrintDrawing runs.
                        CADMouseEvents.ShowDocker()
                        PrintDrawing()
                    Else
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        iResponse = CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                Case 1092, 2090
                    ExitProgram()


                Case 2163 'Undo last change
                    ' Undo steps back one level. At level 4 the level becomes 3 and TempUndo3.pat
                    ' is loaded, the file TrackUndo wrote before the command that raised the level
                    ' to 4. At level 0 nothing is loaded. The drawing is cleared and purged first,
                    ' so the loaded file replaces it.
                    If giUndoLevel > 0 Then
                        giUndoLevel = giUndoLevel - 1
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        sUndoFileName = gsSystemPath & "\Contents\Undo\" & "TempUndo" & giUndoLevel & ".pat"

                        If System.IO.File.Exists(sUndoFileName) Then
                            bRetVal = gActiveCAD.LoadLAS(sUndoFileName)
                            gActiveCAD.DeSelectAll()
                            gActiveCAD.ZoomPreviousTool()

                        End If
                    End If

                    glCurrUserTool = 0
                    lblCmd.Text = ""

                Case 2210
                    bRetVal = gActiveCAD.SelectAll()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                    lblCmd.Text = ""

                Case 2212
                    gActiveCAD.SelectCrossingTool()
                    glToolID = gActiveCAD.GetCurrentToolId()

                    lblCmd.Text = My.Resources.str1220

                Case 2217
                    gActiveCAD.SelectAdjoiningTool()
                    glToolID = gActiveCAD.GetCurrentToolId()

                    lblCmd.Text = My.Resources.str1215

                Case 1069

                    ' The colour of the first selected object becomes an RGB selection filter, and
                    ' SelectAll then picks every object of that colour. The filter is cleared and
                    ' deactivated afterwards, so later selections are not limited by it.
                    bRetVal = gActiveCAD.First(lEHandle)
                    bRetVal = gActiveCAD.FirstSelected(lEHandle)
                    gActiveCAD.GetColorRGB(lEHandle, lRData, lGData, lBData)
                    bRetVal = gActiveCAD.SetSelectionFilterByRGB(-1, -1, lRData, lGData, lBData, -1, -1)
                    gActiveCAD.SetSelectionFilterActive(True)
                    gActiveCAD.SelectAll()
                    gActiveCAD.RedrawTool()
                    gActiveCAD.ClearSelectionFilter()
                    gActiveCAD.SetSelectionFilterActive(False)
                    glCurrUserTool = 0
                    lblCmd.Text = ""

                Case 1066
                    ' The selection is inverted and the command ends at once.
                    bRetVal = gActiveCAD.ReverseSelection()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                    lblCmd.Text = ""

                Case 4004
                    CADMouseEvents.ShowDocker()

                Case 2214
                    CADMouseEvents.ShowDocker()

                Case 1063
                    CADMouseEvents.ShowDocker()

                Case 1076
                    DrawGrid()

                Case 1077
                    ' The grid is removed only when CustomBox returns 2.
                    sMsg = "This command cannot be undone.  Remove grid from drawing?"
                    iResponse = CustomBox(sMsg, 2)
                    If iResponse = 2 Then DeleteGrid()

                Case 1072
                    ' Show opens these forms modelessly, so the dispatch returns at once and
                    ' glCurrUserTool keeps its id while they are open.
                    frmCalcScale.Show()

                Case 2030
                    frmCalc.Show()

                Case 2242
                    frmTapeMeas.Show()

                Case 2137
                    lblCmd.Text = My.Resources.str830
                    CADMouseEvents.ShowDocker()

                Case 2195
                    lblCmd.Text = My.Resources.str1120
                    CADMouseEvents.ShowDocker()

                Case 2120
                    ' Each drawing tool below starts the engine's tool and records its id in
                    ' glToolID. lblCmd gets a resource prompt where one is set.
                    gActiveCAD.LineTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str700

                Case 2040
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
                    gActiveCAD.ArcTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str120

                Case 2033
                    gActiveCAD.CircleTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str310

                Case 2192
                    gActiveCAD.RectangleTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str1100


                Case 2218
                    gActiveCAD.LinDimTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    Dim StrNote As String = My.Resources.str1235
                    lblCmd.Text = StrNote

                Case 2181
                    ' The point tool has the layer and colour from Obj applied after it starts.
                    gActiveCAD.PointTool
                    glToolID = gActiveCAD.GetCurrentToolId()
                    gActiveCAD.SetLayer(-1, Obj.Layer)
                    gActiveCAD.SetColor(-1, Obj.Color)

                Case 2241 'Text tool
                    ' With nothing selected, the text command starts UserTool(1) with the click
                    ' count at zero so new text can be placed.
                    If Not gActiveCAD.IsAnythingSelected Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str1405
                    Else
                        ' When the count is exactly 1, GetSelectedTextCount has also stored that
                        ' text's handle in glEHandle0 before frmTextEditor opens. With several
                        ' texts selected, the docker opens instead. Both paths switch
                        ' glCurrUserTool to 1048.
                        If GetSelectedTextCount() = 1 Then

                            glCurrUserTool = 1048

                            ' Open text editor.
                            frmTextEditor.Show()
                        Else
                            glCurrUserTool = 1048
                            CADMouseEvents.ShowDocker()
                        End If

                    End If

                Case 2020
                    gActiveCAD.BreakEntityTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str200

                Case 2035
                    If CheckForSelected() Then
                        CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str322
                    End If

                Case 2041
                    If CheckForSelected() Then
                        CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str950
                    End If

                Case 2083 'Flip Horizontal
                    ' FlipSelected takes no argument. glCurrUserTool still holds 2083 or 2089 when
                    ' it runs.
                    If CheckForSelected() Then FlipSelected()

                Case 2089 'Flip Vertical
                    If CheckForSelected() Then FlipSelected()

                Case 2121
                    ' Tools that need a selection reset glClickCount and start UserTool(1) only
                    ' after CheckForSelected succeeds. Otherwise CheckForSelected leaves a prompt
                    ' in lblCmd.
                    If CheckForSelected() Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str710
                    End If

                Case 2124
                    If CheckForSelected() Then
                        LocateMidPoint()
                    End If

                Case 2133
                    If CheckForSelected() Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str810
                    End If

                Case 2135
                    ' The move-point tool starts with nothing selected.
                    gActiveCAD.DeSelectAll()
                    gActiveCAD.MovePointTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str750

                Case 2190
                    If CheckForSelected() Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str1109
                    End If

                Case 2230
                    If CheckForSelected() Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str1300
                    End If

                Case 2224
                    gActiveCAD.StretchTool()
                    glToolID = gActiveCAD.GetCurrentToolId()

                Case 2194
                    If CheckForSelected() Then
                        ' The rotate tool runs with engine tool dialogs switched off.
                        gActiveCAD.RotateTool()
                        glToolID = gActiveCAD.GetCurrentToolId()

                        gActiveCAD.SetUseToolDialogs(False)
                        lblCmd.Text = My.Resources.str1116
                    End If

                Case 2198
                    If CheckForSelected() Then
                        glClickCount = 0
                        ' This tool uses UserTool(2) rather than 1, and sets iRotateDirection to
                        ' -1 before it starts.
                        gActiveCAD.UserTool(2)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        iRotateDirection = -1
                        lblCmd.Text = My.Resources.str1112
                    End If


                Case 2215
                    If CheckForSelected() Then
                        glClickCount = 0
                        CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str1205
                    End If

                Case 2229
                    If CheckForSelected() Then
                        ' The first selected object's handle goes to glEHandle0 and its point 0 to
                        ' gdpP0 before the docker opens.
                        bRetVal = gActiveCAD.FirstSelected(glEHandle0)
                        Dim VertexHandle = glEHandle0
                        GetPointBP(VertexHandle, 0, gdpP0)
                        gdpP0.X = gdpP0.X
                        gdpP0.Y = gdpP0.Y
                        
                        CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str1201
                    End If

                Case 2110
                    gActiveCAD.TrimTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    lblCmd.Text = My.Resources.str500

                Case 2160
                    ' If the docker is already open, 2160 presses its apply button instead of
                    ' reopening it. TrackUndo kept the docker open for this id.
                    If gbShowDocker Then
                        frmDocker.cmdOFApply.PerformClick()
                    Else
                        CADMouseEvents.ShowDocker()
                        lblCmd.Text = My.Resources.str900
                    End If

                Case 2001

                    If CheckForSelected() Then

                        ' GetCounter fills gTempEHandles and giEntityCount with the selected
                        ' handles before UserTool(4) starts.
                        GetCounter()

                        glClickCount = 0
                        gActiveCAD.UserTool(4)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str101
                    End If

                Case 2034
                    ' The construction-point state decides both settings, so construction and
                    ' handle points switch on or off together. If construction points were off,
                    ' both go on.
                    gbConstPoints = gActiveCAD.GetConstructionPoint()

                    If Not gbConstPoints Then
                        gActiveCAD.SetConstructionPoint(True)
                        gActiveCAD.SetHandlePoint(True)
                    Else
                        gActiveCAD.SetConstructionPoint(False)
                        gActiveCAD.SetHandlePoint(False)

                    End If

                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                    lblCmd.Text = ""

                Case 2050
                    CADMouseEvents.ShowDocker()

                Case 2164
                    CADMouseEvents.ShowDocker()

                Case 2032
                    If CheckForSelected() Then
                        CADMouseEvents.ShowDocker()
                    End If

                Case 2161
                    If CheckForSelected() Then
                        ' ShowDialog is modal, so lblCmd is cleared only after the dialog closes.
                        frmObjectInfo.ShowDialog()
                        lblCmd.Text = ""
                    End If

                Case 2100
                    CreateLayoutBlocks()

                Case 2101
                    ' Unused definitions are unloaded and erased objects purged right after the
                    ' explode.
                    gActiveCAD.ExplodeTool()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    gActiveCAD.PurgeErased()
                    glCurrUserTool = 0
                    lblCmd.Text = ""

                Case 1075
                    If CheckForSelected() Then
                        sMsg = "This command will explode all selected objects and symbols placed on the pattern.  Continue with Ungroup Override?"
                        iResponse = CustomBox(sMsg, 2)
                        ' Only the symbol of the first selected object has its do-not-explode flag
                        ' cleared before ExplodeTool runs. lblCmd is cleared whether or not the
                        ' user confirmed.
                        If iResponse = 2 Then
                            bRetVal = gActiveCAD.FirstSelected(lEHandle)

                            sSymbolName = gActiveCAD.GetSymbolName(lEHandle)
                            gActiveCAD.SetDoNotExplodeDef(sSymbolName, False)

                            gActiveCAD.ExplodeTool()
                            gActiveCAD.UnloadUnusedSymbolDefinitions()
                        End If

                        lblCmd.Text = ""
                    End If

                Case 2244
                    ' When gbTraceMode is True, SetTraceMode runs; otherwise ResetTraceMode runs.
                    If gbTraceMode = bEnabled Then
                        SetTraceMode()
                    Else
                        ResetTraceMode()
                    End If

            End Select

            ' Every branch that does not Exit Sub ends with this redraw.
            gActiveCAD.RedrawTool()


        Catch ex As Exception
            Dim strModule As String = GetCurrentMethod.Name
            GeneralErrorNoDialog(strModule, ex)
        End Try

    End Sub

   '********************************************************************************************
   '    Routine:  CheckForSelected
   ' 
   '    Description:  This function tests to see if any object(s) are selected.  If not, it
   '    causes any function or tool to be canceled and sets the command area prompt.
   '********************************************************************************************

    Friend Function CheckForSelected() As Boolean
        ' The result starts True. It is therefore True when anything is selected, and also when an
        ' exception occurs before a branch sets it False.
        Dim bEnabled As Boolean = True

        Try

            If Not gActiveCAD.IsAnythingSelected() Then

                ' The ids in the first two cases get the resource prompt and keep glCurrUserTool.
                ' All other ids get the fixed prompt, and glCurrUserTool is reset to 0, which ends
                ' the command.
                Select Case glCurrUserTool
                    Case 2121, 2124, 2215, 2230
                        lblCmd.Text = My.Resources.str2000
                        bEnabled = False
                    Case 2032, 2035, 2161
                        lblCmd.Text = My.Resources.str2000
                        bEnabled = False
                    Case Else
                        bEnabled = False
                        lblCmd.Text = "Please select object(s) first and then choose the tool."
                        glCurrUserTool = 0
                End Select
            End If

        Catch ex As Exception
            Dim strModule As String = GetCurrentMethod.Name
            GeneralErrorNoDialog(strModule, ex)
        End Try

        Return bEnabled
    End Function

   '********************************************************************************************
   '    Routine:  MatchObjects
   ' 
   '    Description:  This function sets the current values with the selected object's values.
   '********************************************************************************************

    Private Sub MatchObjects()
        Dim bReturnVal As Boolean
        Dim lVertexHandle As Long = -1
        Dim lRData As Long = -1
        Dim lGData As Long = -1
        Dim lBData As Long = -1
        Dim lGroupKind As Long
        Dim dLayer As Long
        Dim lWidth As Long
        Dim lStyle As Long

        ' 2134 is not among the ids CheckForSelected keeps, so an empty selection also resets
        ' glCurrUserTool to 0.
        If Not CheckForSelected() Then Exit Sub

        ' Only the first selected object is read. Kind 14 is rejected as grouped before any state
        ' changes.
        bReturnVal = gActiveCAD.First(lVertexHandle)
        bReturnVal = gActiveCAD.FirstSelected(lVertexHandle)
        lGroupKind = gActiveCAD.GetKind(lVertexHandle)

        If lGroupKind = 14 Then
            sMsg = "Please select an object that is not grouped."
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If

        gbMatchObject = True

        ' Store current values.
        TempObj.Color = Obj.Color
        ' The previous attributes go to TempObj so that command 1078 can put them back.
        TempObj.Width = Obj.Width
        TempObj.Style = Obj.Style
        TempObj.Layer = Obj.Layer
        TempObj.Type = Obj.Type

        ' Get the selected object's values.
        dLayer = gActiveCAD.GetLayer(lVertexHandle)
        lWidth = gActiveCAD.GetLineWidth(lVertexHandle)
        lStyle = gActiveCAD.GetLineType(lVertexHandle)
        gActiveCAD.GetColorRGB(lVertexHandle, lRData, lGData, lBData)

        ' Set current values to the selected object's values
        Obj.Color = System.Drawing.Color.FromArgb(CInt(lRData), CInt(lGData), CInt(lBData))
        ' The engine width is stored one lower. An object width of 4 becomes Obj.Width 3, while
        ' the engine default below gets the raw 4.
        Obj.Width = CInt(lWidth) - 1
        Obj.Style = CInt(lStyle)
        Obj.Layer = CInt(dLayer)

        ' Set the new default values.
        gActiveCAD.SetLayer(-1, dLayer)
        gActiveCAD.SetColor(-1, Obj.Color)
        gActiveCAD.SetLineWidth(-1, lWidth)
        gActiveCAD.SetLineType(-1, lStyle)

        sbcboWidth.EditValue = Obj.Width
        sbColorEdit.EditValue = Obj.Color
        sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())

        ' The match ends with nothing selected.
        bReturnVal = gActiveCAD.DeSelectAll()

        gbMatchObject = False

    End Sub

   '********************************************************************************************
   '    Routine:  GetCounter
   ' 
   '    Description:  This function gets all selected object handles and puts in global array.
   '********************************************************************************************

    Friend Function GetCounter() As Integer
        Dim iCount As Integer
        Dim i As Long
        Dim lEHandle As Long

        Try
            ' ReDim with upper bound iCount creates iCount + 1 slots. Indexes 0 to iCount - 1
            ' receive handles in selection order.
            iCount = CInt(gActiveCAD.GetSelectionCount)

            ReDim gTempEHandles(iCount)

            ' If there is no first selected object, the array keeps its zeros, but giEntityCount
            ' still receives the count.
            If gActiveCAD.FirstSelected(lEHandle) Then

                For i = 0 To iCount - 1

                    gTempEHandles(i) = lEHandle
                    gActiveCAD.NextSelected(lEHandle)
                Next
            End If

            giEntityCount = iCount

            ' An exception before this line leaves the default result of 0, and giEntityCount
            ' keeps its old value.
            GetCounter = iCount

        Catch ex As Exception
            Dim strModule As String = GetCurrentMethod.Name
            GeneralErrorNoDialog(strModule, ex)
        End Try

    End Function

   '********************************************************************************************
   '    Routine:  GetSortedEntityCounter
   ' 
   '    Description:  This function gets all selected object handles and puts in global array.
   '********************************************************************************************
    Friend Function GetSortedEntityCounter() As Integer
        Dim lCount As Long
        Dim i As Long
        Dim alResult As ArrayList
        Dim lTotalEObjects As Long = 0

        ' The result starts at 0, so an exception returns 0.
        GetSortedEntityCounter = 0

        Try
            lCount = gActiveCAD.GetSelectionCount()
            ' The array is sized from the selection count but filled and counted from
            ' lTotalEObjects, as reported by SortSelected. Handles are stored in the order of the
            ' returned list.
            ReDim gTempEHandles(CInt(lCount))
            alResult = gActiveCAD.SortSelected(lTotalEObjects)

            If lTotalEObjects > 0 Then
                For i = 0 To lTotalEObjects - 1
                    gTempEHandles(CInt(i)) = CLng(alResult(CInt(i)))
                Next
            End If

            giEntityCount = CInt(lTotalEObjects)

            GetSortedEntityCounter = CInt(lTotalEObjects)

        Catch ex As Exception
            Dim strModule As String = GetCurrentMethod.Name
            GeneralErrorNoDialog(strModule, ex)
        End Try

    End Function

   '********************************************************************************************
   '    Routine:  GetSelectedObjectProperties
   ' 
   '    Description:  This routine calculates the length of a geometry object.
   '********************************************************************************************

    Friend Sub GetSelectedObjectProperties()

        Dim ptPoint As Point2d
        Dim lVertexHandle As Long
        Dim bVal As Boolean
        Dim lKind As Long
        Dim dLength As Double = 0
        Dim lLayer As Long
        Dim iObjCount As Integer
        Dim i As Integer
        Dim dLineLength As Double = 0
        Dim dArcLength As Double = 0
        Dim dCircleLength As Double = 0
        Dim dSymAngle As Double
        Dim sSymbolName As String
        Dim sHGFont As String
        Dim dHeight As Double
        Dim dAngle As Double
        Dim sTool As String
        Dim woStr As String
        Dim Msg As String
        Dim dScrubLength As Double = 0
        Dim sObjString As String = ""

        Try
            ' There are three paths. A single selected object gets a description by kind. Several
            ' get the summed length of lines, arcs and curves. An empty selection just clears
            ' lblCmd.
            iObjCount = CInt(gActiveCAD.GetSelectionCount())

            If iObjCount = 1 Then
                bVal = gActiveCAD.First(lVertexHandle)
                bVal = gActiveCAD.FirstSelected(lVertexHandle)

                ' With a single selection the loop normally runs once, ending when NextSelected
                ' returns False.
                Do While bVal

                    lKind = gActiveCAD.GetKind(lVertexHandle)
                    lLayer = gActiveCAD.GetLayer(lVertexHandle)

                    Select Case lKind
                        Case 1
                            sTool = "Line"
                            bVal = gActiveCAD.EntityLength(lVertexHandle, dLength)

                            ' When iUnits is 1, the length is scaled by dUnits before being
                            ' rounded to RoundUnits places and made absolute. A length of 10 with
                            ' dUnits 0.5 shows as 5.
                            If udtGlobal.iUnits = 1 Then
                                dLength = dLength * udtGlobal.dUnits
                            End If

                            woStr = "Object: " & sTool & ", "
                            Msg = "Length: " & CStr(Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits)))
                            sObjString = sObjString & woStr & Msg
                            lblCmd.Text = sObjString

                        Case 8
                            sTool = "Arc"
                            bVal = gActiveCAD.EntityLength(lVertexHandle, dLength)

                            If udtGlobal.iUnits = 1 Then
                                dLength = dLength * udtGlobal.dUnits
                            End If

                            woStr = "Object: " & sTool & ", "
                            Msg = "Length: " & CStr(Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits)))
                            sObjString = sObjString & woStr & Msg
                            lblCmd.Text = sObjString

                        Case 3
                            sTool = "Circle"
                            bVal = gActiveCAD.EntityLength(lVertexHandle, dLength)

                            If udtGlobal.iUnits = 1 Then
                                dLength = dLength * udtGlobal.dUnits
                            End If

                            woStr = "Object: " & sTool & ", "
                            Msg = "Circumference: " & CStr(Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits)))
                            sObjString = sObjString & woStr & Msg
                            lblCmd.Text = sObjString

                        Case 2
                            sTool = "Point"

                            woStr = "Object: " & sTool & ", "
                            sObjString = sObjString & woStr
                            lblCmd.Text = sObjString

                        Case 125
                            sTool = "Raster Image"

                            woStr = "Object: " & sTool
                            sObjString = sObjString & woStr
                            lblCmd.Text = sObjString

                        Case 7

                            ' The text angle is converted to degrees and rounded to one place.
                            ' This description replaces sObjString instead of appending to it.
                            dAngle = gActiveCAD.GetTextAngle(lVertexHandle)
                            dAngle = Math.Round(RAD2DEG(dAngle), 1)
                            dHeight = gActiveCAD.GetTextHeight(lVertexHandle)
                            sHGFont = gActiveCAD.GetTextFont(lVertexHandle)
                            sTool = "Text"

                            woStr = "Object: " & sTool & ", " &
                                    "Font: " & sHGFont & ", " &
                                    "Angle: " & dAngle & ", " &
                                    "Height: " & dHeight
                            sObjString = woStr
                            lblCmd.Text = sObjString

                        Case 102
                            sTool = "Curve"
                            bVal = gActiveCAD.EntityLength(lVertexHandle, dLength)

                            If udtGlobal.iUnits = 1 Then
                                dLength = dLength * udtGlobal.dUnits
                            End If

                            woStr = "Object: " & sTool & ", "
                            Msg = "Length: " & CStr(Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits)))
                            sObjString = sObjString & woStr & Msg
                            lblCmd.Text = sObjString

                        Case 14

                            ' Symbols on layers below 99 show their name and their angle in
                            ' degrees. From layer 99 up, a fixed text replaces the description.
                            If lLayer < 99 Then
                                sTool = "Symbols"
                                Dim lvhandle = lVertexHandle
                                Dim firstarg = CInt(0)
                                GetPointBP(lvhandle, firstarg, ptPoint)

                                dSymAngle = gActiveCAD.GetSymAngle(lVertexHandle)

                                sSymbolName = gActiveCAD.GetSymbolName(lVertexHandle)

                                sObjString = sObjString &
                                    "Symbol Name: " & sSymbolName & ", " &
                                    "Angle: " & CStr(RAD2DEG(dSymAngle))

                            Else
                                sObjString = "Digital Fabrics Pattern"

                            End If

                            lblCmd.Text = sObjString

                    End Select

                    bVal = gActiveCAD.NextSelected(lVertexHandle)

                Loop
            ElseIf iObjCount > 0 Then

                bVal = gActiveCAD.FirstSelected(lVertexHandle)

                ' Only kinds 1, 8 and 102 are summed. Each branch zeroes the other two holders, so
                ' only the current object's length is added. Kind 102's length is kept in
                ' dCircleLength. A line of 4 and an arc of 2.5 give 6.5.
                For i = 0 To CInt(iObjCount - 1)

                    lKind = gActiveCAD.GetKind(lVertexHandle)

                    If lKind = 1 Then
                        bVal = gActiveCAD.EntityLength(lVertexHandle, dLineLength)
                        dArcLength = 0
                        dCircleLength = 0

                    ElseIf lKind = 8 Then
                        bVal = gActiveCAD.EntityLength(lVertexHandle, dArcLength)
                        dLineLength = 0
                        dCircleLength = 0

                    ElseIf lKind = 102 Then
                        bVal = gActiveCAD.EntityLength(lVertexHandle, dCircleLength)
                        dArcLength = 0
                        dLineLength = 0

                    End If

                    If lKind = 1 Or lKind = 8 Or lKind = 102 Then
                        dScrubLength = dScrubLength + dLineLength + dArcLength + dCircleLength
                    End If

                    bVal = gActiveCAD.NextSelected(lVertexHandle)

                Next

                ' The unit scaling is applied once to the total, which is then rounded to 3 places
                ' regardless of RoundUnits.
                If udtGlobal.iUnits = 1 Then
                    dScrubLength = CDbl(dScrubLength * udtGlobal.dUnits)
                End If

                lblCmd.Text = "Length of selected objects = " & Math.Round(dScrubLength, 3)

            ElseIf iObjCount = 0 Then

                lblCmd.Text = ""

            End If
        Catch ex As Exception
            Dim strModule As String = GetCurrentMethod.Name
            GeneralErrorNoDialog(strModule, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the zoom held in glCurrZoomTool and then resets it to 0. Zoom window (2273) is the
    ''' exception: it stays set and shows a prompt. lblCmd is blanked only when no user tool is
    ''' active, so an active tool's prompt survives a zoom.
    ''' </summary>
    Friend Sub ProcessZoomCommands()

        Select Case glCurrZoomTool

            Case 2270
                gActiveCAD.ZoomAllTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then lblCmd.Text = ""
            Case 2271
                gActiveCAD.ZoomInTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then lblCmd.Text = ""
            Case 2272
                gActiveCAD.ZoomOutTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then lblCmd.Text = ""
            Case 2273
                gActiveCAD.ZoomWindowTool()
                lblCmd.Text = My.Resources.str1600
            Case 2274
                gActiveCAD.ZoomPreviousTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then lblCmd.Text = ""
            Case 2277
                gActiveCAD.ZoomSelectedTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then lblCmd.Text = ""
        End Select

        gActiveCAD.RedrawTool()

    End Sub

   '********************************************************************************************
   '    Routine:  DeleteInvalidObjects
   ' 
   '    Description:  Erases all the short or long lines.  Short would be less than resolution
   '    and long would be greater than point 2.
   '********************************************************************************************

    Friend Sub DeleteInvalidObjects()
        Dim ptPoint As Point2d
        Dim bReturnValue As Boolean
        Dim lVertexHandle As Long = -1
        Dim kind As Long
        Dim dLength As Double = 0
        Dim i As Integer = 0

        Try
            ' Every entity is visited with First and Next, not only the selected ones. The
            ' DeSelectAll that follows means the selection ends up holding only flagged objects.
            bReturnValue = gActiveCAD.First(lVertexHandle)
            gActiveCAD.DeSelectAll()

            Do While bReturnValue
                kind = gActiveCAD.GetKind(lVertexHandle)
                Select Case kind
                    Case 1, 3, 8
                        gActiveCAD.EntityLength(lVertexHandle, dLength)
                        ' Lines, circles and arcs are flagged when their length is below 0.15 or
                        ' above 10000. The bounds are strict, so lengths of exactly 0.15 or 10000
                        ' are kept.
                        If dLength < 0.15 Or dLength > 10000 Then
                            bReturnValue = gActiveCAD.SetSelected(lVertexHandle, True)
                            i += 1
                        End If
                    Case 2, 7, 14
                        Dim lvhandle = lVertexHandle
                        Dim firstarg = CInt(0)
                        ' Points, text and symbols are flagged when their point 0 has a NaN X
                        ' coordinate.
                        GetPointBP(lvhandle, firstarg, ptPoint)
                        If Double.IsNaN(ptPoint.X) Then
                            bReturnValue = gActiveCAD.SetSelected(lVertexHandle, True)
                            i += 1
                        End If
                End Select
                ' The value from SetSelected is overwritten here, so only Next ends the loop.
                bReturnValue = gActiveCAD.Next(lVertexHandle)
            Loop

            If gActiveCAD.IsAnythingSelected() Then

                bReturnValue = gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()

                ' Messages appear only when this runs as command 1071. Under any other current
                ' tool it works silently.
                If glCurrUserTool = 1071 Then
                    If bReturnValue Then
                        ' i counts the objects flagged in the walk above.
                        sMsg = i & " invalid objects erased."
                        iResponse = CustomBox(sMsg, 1)
                    End If
                End If

                bReturnValue = gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Else
                If glCurrUserTool = 1071 Then
                    sMsg = "No invalid objects were found."
                    iResponse = CustomBox(sMsg, 1)
                End If
            End If
        Catch ex As Exception
            Dim strModule As String = GetCurrentMethod.Name
            GeneralErrorNoDialog(strModule, ex)
        End Try

    End Sub

   '********************************************************************************************
   '    Routine:  DeleteEmptySymbolDefinitions
   ' 
   '    Description:  Erases all the empty symbol definitions
   '********************************************************************************************
    Friend Sub DeleteEmptySymbolDefinitions()
        Dim bReturnValue As Boolean
        Dim lEHandle As Long
        Dim kind As Long
        Dim i As Integer = 0
        Dim ptBottomLeft As Point2d
        Dim ptTopRight As Point2d

        Try
            ' Only kind 14 entities are examined, and any prior selection is cleared first.
            bReturnValue = gActiveCAD.First(lEHandle)
            gActiveCAD.DeSelectAll()

            Do While bReturnValue
                kind = gActiveCAD.GetKind(lEHandle)
                If kind = 14 Then
                    gActiveCAD.GetEntityExtents(lEHandle, ptBottomLeft.X, ptBottomLeft.Y, ptTopRight.X, ptTopRight.Y)
                    ' A symbol is flagged when its extents have equal X and equal Y. Extents
                    ' (0,0) to (0,0) match, while (-2,-3) to (2,3) do not.
                    If (ptBottomLeft.X = ptTopRight.X) And (ptBottomLeft.Y = ptTopRight.Y) Then
                        bReturnValue = gActiveCAD.SetSelected(lEHandle, True)
                        i += 1
                    End If
                End If
                bReturnValue = gActiveCAD.Next(lEHandle)
            Loop

            ' Unlike DeleteInvalidObjects, the count message shows under any current tool, and
            ' nothing is shown when no symbol is flagged.
            If gActiveCAD.IsAnythingSelected Then
                bReturnValue = gActiveCAD.EraseSelected()
                If bReturnValue Then
                    sMsg = i & " empty symbols were erased."
                    iResponse = CustomBox(sMsg, 1)
                End If
                gActiveCAD.PurgeErased()
                bReturnValue = gActiveCAD.DeSelectAll()
            End If
        Catch ex As Exception
            Dim strModule As String = GetCurrentMethod.Name
            GeneralErrorNoDialog(strModule, ex)
        End Try

    End Sub

   '********************************************************************************************
   '    Routine:  GetSelectedTextCount
   ' 
   '    Description:   This function gets total number of text items that are selected.
   '   
   '********************************************************************************************

    Friend Function GetSelectedTextCount() As Integer
        Dim bReturnValue As Boolean
        Dim lKind As Long
        Dim lEHandle As Long
        Dim iTextCount As Integer

        gActiveCAD.First(lEHandle)  'Initialize variables.
        bReturnValue = gActiveCAD.FirstSelected(lEHandle)  'Get the first selected line.

        ' See if any are selected
        Do While bReturnValue

            lKind = gActiveCAD.GetKind(lEHandle) 'EHandle filed set by First function above, same variable should be valid for the entire routine.
            ' Kind 7 is the same kind that GetSelectedObjectProperties describes as text.
            If lKind = 7 Then
                iTextCount = iTextCount + 1  'Increment the number of text found.
            End If

            bReturnValue = gActiveCAD.NextSelected(lEHandle) 'get the next selected entity.

        Loop

        ' If only one was found, exit. Set glEHandle0 to lEHandle.
        If iTextCount = 1 Then

            ' This second pass runs only when the count is exactly 1, and it stops at that text
            ' object. For a count of 0, or 2 and more, glEHandle0 keeps its old value.
            bReturnValue = gActiveCAD.FirstSelected(lEHandle)

            Do While bReturnValue
                lKind = gActiveCAD.GetKind(lEHandle) 'EHandle filed set by First function above, same variable should be valid for the entire routine.

                If lKind = 7 Then
                    glEHandle0 = lEHandle
                    Exit Do
                End If

                bReturnValue = gActiveCAD.NextSelected(lEHandle) 'get the next selected entity.

            Loop

        End If

        Return iTextCount


    End Function
    ''' <summary>
    ''' Saves the current attributes in TempObj and switches to trace values, which ResetTraceMode
    ''' later undoes. MatchObjects also writes TempObj, so a match between the two calls changes
    ''' what gets restored.
    ''' </summary>
    Private Sub SetTraceMode()

        gbTraceMode = True

        'Store current values
        TempObj.Color = Obj.Color
        TempObj.Width = Obj.Width
        TempObj.Style = Obj.Style
        TempObj.Layer = Obj.Layer
        TempObj.Type = Obj.Type

        Obj.Color = System.Drawing.Color.Magenta
        ' Under the one-lower width rule, Obj.Width 3 reaches the engine as 4.
        Obj.Width = 3
        Obj.Style = 0
        Obj.Layer = 90
        sbColorEdit.EditValue = Obj.Color
        sbcboWidth.EditValue = Obj.Width
        sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())

        gActiveCAD.SetColor(-1, Obj.Color)
        gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
        gActiveCAD.SetLineType(-1, Obj.Style)
        gActiveCAD.SetLayer(-1, Obj.Layer)

        'Lock trace layer so we don't accidentally select it
        'Modified 10/31/2022
        If gActiveCAD.GetLayerHasData(89) Then
            gActiveCAD.SetLayerLock(89, True) 'Lock the layer with the image.
        End If

    End Sub

    ''' <summary>
    ''' Unlocks layer 89 first and then restores the attributes saved by SetTraceMode to Obj, the
    ''' status-bar editors and the engine defaults. Only after that does it offer to delete the
    ''' layer 89 content, which SetTraceMode locked to keep it from being selected.
    ''' </summary>
    Private Sub ResetTraceMode()

        If gActiveCAD.GetLayerHasData(89) Then
            gActiveCAD.SetLayerLock(89, False) 'UnLock the layer with the image.
        End If


        'Reset to previous object format
        Obj.Color = TempObj.Color
        Obj.Width = TempObj.Width
        Obj.Style = TempObj.Style
        Obj.Type = TempObj.Type
        Obj.Layer = TempObj.Layer
        sbColorEdit.EditValue = Obj.Color
        sbcboWidth.EditValue = Obj.Width
        sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())

        gActiveCAD.SetColor(-1, Obj.Color)
        gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
        gActiveCAD.SetLineType(-1, Obj.Style)
        gActiveCAD.SetLayer(-1, Obj.Layer)

        If gActiveCAD.GetLayerHasData(89) Then
            sMsg = "Delete the PNG image?"
            iResponse = CustomBox(sMsg, 2)

            If iResponse = 2 Then
                ' The filter is built with 89 as its second argument and -1 elsewhere, and it is
                ' activated only if that call succeeds. Erase follows only when SelectAll
                ' succeeds. On every confirmed path the filter is cleared and deactivated
                ' afterwards.
                bReturnVal = gActiveCAD.SetSelectionFilter(-1, 89, -1, -1, -1)

                If bReturnVal Then
                    gActiveCAD.SetSelectionFilterActive(True)
                End If

                bReturnVal = gActiveCAD.SelectAll()
                If bReturnVal Then
                    gActiveCAD.EraseSelected()
                End If

                gActiveCAD.RedrawTool()
                gActiveCAD.ClearSelectionFilter()
                gActiveCAD.SetSelectionFilterActive(False)
            End If
        End If


        '**************************************************************************************************************
        'End of Reset mode
        '**************************************************************************************************************


    End Sub

End Module
