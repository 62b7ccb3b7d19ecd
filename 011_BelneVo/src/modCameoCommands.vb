' Drives the CAD engine's command tools from numeric tool codes held in shared globals, and
' provides selection queries and drawing clean-up routines. TrackUndo is the entry point when a
' user tool is chosen. Depending on glCurrUserTool, it may close the docker and save the drawing
' to a numbered undo file, then hands the code to ProcessCameoCommands. That routine starts the
' matching engine tool, shows a prompt in lblCmd, and resets glCurrUserTool to 0 for commands that
' finish at once. Zoom codes run separately through ProcessZoomCommands on glCurrZoomTool. The
' snapshot step and the undo command share giUndoLevel, while the remaining routines walk the
' engine's entity or selection lists to report lengths, count text, sort selected handles into
' gTempEHandles or erase degenerate entities.
Imports BelneVo.modGlobals
Imports CADEngineCameoNET
Imports BelneVo.modConstants
Imports BelneVo.modParamStructs
Imports BelneVo.modStructures
Imports BelneVo.modControlArrays
Imports BelneVo.modFunctionCalls
Imports BelneVo.modErrorCodes
Imports System.Math
Imports BelneVo.frmEdit
Imports BelneVo.modPrintTools
Imports BelneVo.modFileUtilities
Imports BelneVo.modSYSCADMouseEvents
Imports BelneVo.My.Resources
Imports BelneVo.frmTextEditor
Imports BelneVo.modSymbolTools
Imports BelneVo.modUtilities

Module modCameoCommands

    ''' <summary>
    ''' Message text and dialog result for the erased-symbols notice shown by
    ''' DeleteEmptySymbolDefinitions.
    ''' </summary>
    Private sMsg As String = ""
    Private iResponse As Integer = 0
    Friend gsCmdLine As String = ""
    ''' <summary>
    ''' Module-level result holder written by TrackUndo's snapshot saves; the other methods declare
    ''' a local of the same name that hides it.
    ''' </summary>
    Private bReturnVal As Boolean = False

    ''' <summary>
    ''' Decides per tool code whether to snapshot the drawing for undo, records glPrevUserTool, then
    ''' dispatches. Codes 2111 and 2139 are only cleared and never dispatched; every other code
    ''' reaches ProcessCameoCommands, including codes that skip the snapshot.
    ''' </summary>
    Friend Sub TrackUndo()

        Try

            ' With no tool set there is nothing to snapshot or dispatch, and glPrevUserTool keeps
            ' its earlier value.
            If glCurrUserTool = 0 Then Exit Sub

            Select Case glCurrUserTool
                ' These are the same codes that ProcessZoomCommands handles, plus 1066, 1068 and
                ' 2220 to 2222; they take no snapshot and leave the docker as it is.
                Case 1066, 1068, 2220 To 2222, 2270 To 2274, 2277
                    'do nothing
                Case 2030, 2034, 2050, 2054, 2080, 2081, 2086 To 2088, 2130, 2136, _
                     2161, 2163, 2164, 2210, 2212, 2242
                    ' These codes close an open docker but take no snapshot. Because 2163 is among
                    ' them, running undo does not itself push a new undo file.
                    If gbShowDocker Then CloseDocker()
                Case 2139
                    'do nothing
                Case 2160
                    ' Same snapshot as the Case Else branch, but the docker is left open.
                    Dim spUndo As String
                    ' The file name comes from the current level: level 3 writes
                    ' Contents\Undo\TempUndo3.las under gsSystemPath, then the level moves to 4
                    ' and glPrevUndoTool(4) records the tool. Undo (code 2163) steps back to 3 and
                    ' reloads that same file, the state before the command ran.
                    spUndo = gsSystemPath & "\Contents\Undo\" & "TempUndo" & giUndoLevel & ".las"
                    bReturnVal = gActiveCAD.SaveLAS(spUndo)
                    ' Level 25 is the top. Its snapshot is still written as TempUndo25.las, then
                    ' the level wraps to 0 and KillTempFiles is called, so glPrevUndoTool is only
                    ' written for indexes 1 through 25.
                    If giUndoLevel < 25 Then
                        giUndoLevel = giUndoLevel + 1 : glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    ElseIf giUndoLevel = 25 Then
                        giUndoLevel = 0 : KillTempFiles()
                    End If
                Case Else
                    ' Default for all other codes: the docker is closed before the drawing is
                    ' saved.
                    If gbShowDocker Then CloseDocker()
                    Dim spUndo As String
                    spUndo = gsSystemPath & "\Contents\Undo\" & "TempUndo" & giUndoLevel & ".las"
                    bReturnVal = gActiveCAD.SaveLAS(spUndo)
                    ' Same wrap at 25 as the 2160 branch.
                    If giUndoLevel < 25 Then
                        giUndoLevel = giUndoLevel + 1 : glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    ElseIf giUndoLevel = 25 Then
                        giUndoLevel = 0 : KillTempFiles()
                    End If
            End Select

            ' Recorded after the snapshot step and before dispatch, which may reset glCurrUserTool
            ' to 0.
            glPrevUserTool = glCurrUserTool

            Select Case glCurrUserTool
                ' These two codes are cleared here without reaching ProcessCameoCommands.
                Case 2111, 2139
                    glCurrUserTool = 0
                Case Else
                    Call ProcessCameoCommands()
            End Select

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Starts the engine action for glCurrUserTool. Interactive tools leave glCurrUserTool set,
    ''' while one-shot actions reset it to 0. Codes with no branch only clear the engine command and
    ''' redraw.
    ''' </summary>
    Friend Sub ProcessCameoCommands()

        Dim bReturnVal As Boolean
        Dim sUndoText As String = ""

        Try

            ' Cancels any engine command still active from the previous tool before a new one
            ' starts.
            gActiveCAD.ClearCommand()

            Select Case glCurrUserTool

                Case 2004
                    gActiveCAD.ArcTool()
                    ' Each engine tool's id is read back into glToolID right after the tool
                    ' starts; cases that start no engine tool leave glToolID unchanged.
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmEdit.lblCmd.Text = str120

                Case 2005
                    gActiveCAD.AutoPanTool()

                Case 2020
                    gActiveCAD.BreakEntityTool()
                    glToolID = gActiveCAD.GetCurrentToolId()

                Case 2034
                    ' Construction and handle points are toggled together, keyed on the
                    ' construction-point state alone: if it reads False both are turned on,
                    ' otherwise both are turned off.
                    gbConstPoints = gActiveCAD.GetConstructionPoint()
                    If gbConstPoints = False Then
                        gActiveCAD.SetConstructionPoint(True)
                        gActiveCAD.SetHandlePoint(True)
                    Else
                        gActiveCAD.SetConstructionPoint(False)
                        gActiveCAD.SetHandlePoint(False)
                    End If
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0

                Case 2035
                    ' When nothing is selected, CheckForSelected shows a prompt and resets
                    ' glCurrUserTool to 0, so the docker opens only when there is a selection.
                    If CheckForSelected = True Then
                        Call ShowDocker()
                        frmEdit.lblCmd.Text = "Copy Objects: Enter the number of copies and press Apply."
                    End If

                Case 2070
                    ' With nothing selected, the erase is skipped but the tool is still reset and
                    ' the prompt cleared.
                    If gActiveCAD.IsAnythingSelected = True Then
                        gActiveCAD.EraseTool()
                        gActiveCAD.RedrawTool()
                    End If
                    glCurrUserTool = 0
                    frmEdit.lblCmd.Text = ""

                Case 2083
                    ' Codes 2083 and 2089 make the same call here; glCurrUserTool stays set to
                    ' whichever of them was chosen.
                    If CheckForSelected = True Then FlipSelected()

                Case 2089
                    If CheckForSelected = True Then FlipSelected()

                Case 2100
                    Call CreateLayoutBlocks()

                Case 2101
                    ' The explode and the unloading of unused symbol definitions are skipped when
                    ' gsFormFlag equals "frmEdit"; the tool is reset either way.
                    If gsFormFlag <> "frmEdit" Then
                        gActiveCAD.ExplodeTool()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                    End If
                    glCurrUserTool = 0

                Case 2110
                    gActiveCAD.TrimTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmEdit.lblCmd.Text = str500

                Case 2120
                    gActiveCAD.LineTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmEdit.lblCmd.Text = str700

                Case 2133
                    If CheckForSelected() = True Then
                        ' Click-driven tools (2133, 2150, 2190) reset giClickCount and start
                        ' engine user tool 1, so the click sequence begins at its first step.
                        giClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        frmEdit.lblCmd.Text = "Mirror: CLICK on the mirror line."
                    End If

                Case 2135
                    gActiveCAD.MovePointTool()
                    glToolID = gActiveCAD.GetCurrentToolId()

                Case 2150
                    If CheckForSelected() = True Then
                        ' BeginOperation is called before the user tool starts, unlike the mirror
                        ' and rotate cases.
                        gActiveCAD.BeginOperation()
                        giClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        frmEdit.lblCmd.Text = "Notches: Snap to the end point to measure from."
                    End If

                Case 2163
                    ' Undo lowers the level by one and reloads that snapshot, after the drawing is
                    ' cleared and purged. At level 0 nothing happens. If the file is missing, the
                    ' load is skipped but the level has already been lowered.
                    If giUndoLevel > 0 Then
                        giUndoLevel = giUndoLevel - 1
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        Dim spUndo As String = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                        If System.IO.File.Exists(spUndo) Then
                            bReturnVal = gActiveCAD.LoadLAS(spUndo)
                            gActiveCAD.DeSelectAll()
                            gActiveCAD.ZoomPreviousTool()
                        End If
                    End If
                    glCurrUserTool = 0
                    frmEdit.lblCmd.Text = ""

                Case 2182
                    ' The click count and glEHandle0 are reset before the docker opens, so no
                    ' earlier entity handle carries over.
                    giClickCount = 0
                    glEHandle0 = 0
                    Call ShowDocker()

                Case 2190
                    If CheckForSelected() = True Then
                        giClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        frmEdit.lblCmd.Text = "Rotate by Angle: SNAP to the pivot point."
                    End If

                Case 2194
                    If CheckForSelected() = True Then
                        gActiveCAD.RotateTool()
                        glToolID = gActiveCAD.GetCurrentToolId()
                        gActiveCAD.SetUseToolDialogs(False)
                    End If

                Case 2210
                    gActiveCAD.SelectAll()
                    glCurrUserTool = 0

                Case 2229
                    If CheckForSelected() = True Then
                        ' The first selected entity's handle goes into glEHandle0 and its point 0
                        ' into gdpP0 before the docker opens.
                        bReturnVal = gActiveCAD.FirstSelected(glEHandle0)
                        Call GetPointBP(glEHandle0, 0, gdpP0)
                        gdpP0.X = gdpP0.X
                        gdpP0.Y = gdpP0.Y
                        Call ShowDocker()
                        frmEdit.lblCmd.Text = "Scale: Enter Horz. and Vert. scale factors and press Apply."
                    End If

                Case 2241
                    ' With nothing selected, a click-driven user tool starts. With a selection,
                    ' the tool code becomes 1048 and the text editor opens when exactly one
                    ' selected entity is of kind 7; otherwise the docker opens.
                    ' GetSelectedTextCount also stores that single text handle in glEHandle0.
                    If gActiveCAD.IsAnythingSelected = False Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = str1405
                    Else
                        If GetSelectedTextCount() = 1 Then
                            glCurrUserTool = 1048
                            frmTextEditor.Show()
                        Else
                            glCurrUserTool = 1048
                            Call ShowDocker()
                        End If
                    End If

                Case 2242
                    glCurrUserTool = 2242
                    frmTapeMeas.Show()

            End Select

            ' Every case ends with a redraw, including codes with no branch.
            gActiveCAD.RedrawTool()

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Counts selected entities of kind 7, the kind GetSelectedObjectProperties labels Text. When
    ''' the count is exactly 1, a second pass stores that entity's handle in glEHandle0; otherwise
    ''' glEHandle0 is left unchanged. An empty selection returns 0.
    ''' </summary>
    Friend Function GetSelectedTextCount() As Integer

        Dim eLayer As Long
        Dim bReturnVal As Boolean
        Dim eHandle As Long
        Dim iTextCount As Integer

        gActiveCAD.First(eHandle)
        bReturnVal = gActiveCAD.FirstSelected(eHandle)
        ' The loop ends when NextSelected returns False after the last selected entity.
        Do Until bReturnVal = False
            eLayer = gActiveCAD.GetKind(eHandle)
            If eLayer = 7 Then
                iTextCount = iTextCount + 1
            End If
            bReturnVal = gActiveCAD.NextSelected(eHandle)
        Loop
        If iTextCount = 1 Then
            ' The second pass restarts at the first selected entity and stops at the first kind-7
            ' match.
            bReturnVal = gActiveCAD.FirstSelected(eHandle)
            Do Until bReturnVal = False
                eLayer = gActiveCAD.GetKind(eHandle)
                If eLayer = 7 Then
                    glEHandle0 = eHandle
                    Exit Do
                End If

                bReturnVal = gActiveCAD.NextSelected(eHandle)
            Loop
        End If

        GetSelectedTextCount = iTextCount

    End Function

    ''' <summary>
    ''' Runs the zoom for glCurrZoomTool, which is kept apart from glCurrUserTool so zooming does
    ''' not end a running user tool. One-shot zooms reset glCurrZoomTool to 0; window zoom (2273)
    ''' leaves it set while its prompt asks for a drag.
    ''' </summary>
    Friend Sub ProcessZoomCommands()

        Select Case glCurrZoomTool

            Case 2270
                gActiveCAD.ZoomAllTool()
                glCurrZoomTool = 0
                ' The prompt is cleared only when no user tool is running, so a running tool's
                ' prompt stays on screen.
                If glCurrUserTool = 0 Then lblCmd.Text = ""

            Case 2273
                gActiveCAD.ZoomWindowTool()
                lblCmd.Text = "Zoom Window (ZW): CLICK and drag the mouse to place first corner of zoom window."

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

        ' Redraws once more for every code, including those that already redrew.
        gActiveCAD.RedrawTool()

    End Sub

    ''' <summary>
    ''' Guard used before selection-based tools. It returns True when anything is selected;
    ''' otherwise it shows a prompt, resets glCurrUserTool to 0 and returns False, which cancels the
    ''' calling tool.
    ''' </summary>
    Friend Function CheckForSelected() As Boolean

        CheckForSelected = True
        If gActiveCAD.IsAnythingSelected = False Then
            lblCmd.Text = "Please select object(s) first and then choose the tool."
            glCurrUserTool = 0
            CheckForSelected = False
        End If

    End Function

    ''' <summary>
    ''' Writes a description of the selection to lblCmd. One selected entity gives its kind and, for
    ''' lines, arcs and circles, its length. Several give the summed length of kinds 1, 8 and 102,
    ''' and none clears the label.
    ''' </summary>
    Friend Sub GetSelectedObjectProperties()

        Dim bReturnVal As Boolean
        Dim dLineLength As Double = 0.0#
        Dim eHandle As Long = -1
        Dim eLayer, eSelCount As Long
        Dim i As Integer, iObjectCounter As Long
        Dim dLineLat As Double = 0.0#
        Dim sInfoText, sText1, sText2 As String
        Dim dLineLong As Double = 0.0#
        Dim sTotalText As String = ""

        Try

            eSelCount = gActiveCAD.GetSelectionCount
            Select Case eSelCount
                Case 1
                    ' Even with one entity selected, the loop walks the selection until
                    ' NextSelected fails.
                    bReturnVal = gActiveCAD.First(eHandle)
                    bReturnVal = gActiveCAD.FirstSelected(eHandle)
                    Do Until bReturnVal = False
                        eLayer = gActiveCAD.GetKind(eHandle)
                        iObjectCounter = gActiveCAD.GetLayer(eHandle)
                        Dim sData As String = gActiveCAD.GetXData(eHandle, 0)
                        Select Case eLayer
                            Case 1
                                sInfoText = "Line"
                                Dim sName As String = GetObjectType(iObjectCounter)
                                bReturnVal = gActiveCAD.EntityLength(eHandle, dLineLength)
                                ' Lengths are scaled by udtGlobal.dUnits when udtGlobal.iUnits is
                                ' 1, then rounded to udtGlobal.RoundUnits places and shown without
                                ' sign. For example, a length of 12.3456 with dUnits 2 and
                                ' RoundUnits 2 gives "Length: 24.69".
                                If udtGlobal.iUnits = 1 Then dLineLength = dLineLength * udtGlobal.dUnits
                                sText1 = "Object: " & sInfoText & ", "
                                sText2 = "Length: " & Abs(Math.Round(dLineLength, udtGlobal.RoundUnits))
                                sTotalText = sTotalText & sText1 & sText2
                                lblCmd.Text = sTotalText
                            Case 8
                                sInfoText = "Arc"
                                Dim sName As String = GetObjectType(iObjectCounter)
                                bReturnVal = gActiveCAD.EntityLength(eHandle, dLineLength)
                                If udtGlobal.iUnits = 1 Then dLineLength = dLineLength * udtGlobal.dUnits
                                sText1 = "Object: " & sInfoText & ", "
                                sText2 = "Length: " & Abs(Math.Round(dLineLength, udtGlobal.RoundUnits))
                                sTotalText = sTotalText & sText1 & sText2
                                lblCmd.Text = sTotalText
                            Case 3
                                sInfoText = "Circle"
                                Dim sName As String = GetObjectType(iObjectCounter)
                                bReturnVal = gActiveCAD.EntityLength(eHandle, dLineLength)
                                If udtGlobal.iUnits = 1 Then dLineLength = dLineLength * udtGlobal.dUnits
                                sText1 = "Object: " & sInfoText & ", "
                                ' For a circle, the engine's entity length is shown as the
                                ' circumference.
                                sText2 = "Circumference: " & Abs(Math.Round(dLineLength, udtGlobal.RoundUnits))
                                sTotalText = sTotalText & sText1 & sText2
                                lblCmd.Text = sTotalText
                            Case 2
                                sInfoText = "Point"
                                sText1 = "Object: " & sInfoText
                                sTotalText = sTotalText & sText1
                                lblCmd.Text = sTotalText

                            Case 7
                                sInfoText = "Text"
                                sText1 = "Object: " & sInfoText
                                ' Text replaces the accumulated text instead of appending to it.
                                sTotalText = sText1
                                lblCmd.Text = sTotalText
                            Case 14
                                sInfoText = "Symbol"
                                ' A symbol shows the name returned by GetSymbolName.
                                Dim sPattern As String = gActiveCAD.GetSymbolName(eHandle)
                                sTotalText = sTotalText & "Pattern Name: " & sPattern
                                lblCmd.Text = sTotalText
                        End Select
                        bReturnVal = gActiveCAD.NextSelected(eHandle)
                    Loop
                    Exit Select
                ' The selection is walked exactly eSelCount times. Kinds 1 and 102 set dLineLong
                ' and kind 8 sets dLineLat, with the other variable zeroed so each entity adds
                ' once; other kinds add nothing. For example, a line of 4.0, an arc of 1.5 and a
                ' text give 5.5.
                Case Is > 1
                    Dim dTotalDistance As Double = 0.0#

                    bReturnVal = gActiveCAD.FirstSelected(eHandle)
                    For i = 0 To CInt(eSelCount - 1)
                        eLayer = gActiveCAD.GetKind(eHandle)
                        If eLayer = 1 Or eLayer = 102 Then
                            bReturnVal = gActiveCAD.EntityLength(eHandle, dLineLong)
                            dLineLat = 0
                        ElseIf eLayer = 8 Then
                            bReturnVal = gActiveCAD.EntityLength(eHandle, dLineLat)
                            dLineLong = 0
                        End If
                        If eLayer <> 1 And eLayer <> 8 And eLayer <> 102 Then
                        Else
                            dTotalDistance = dTotalDistance + dLineLong + dLineLat
                        End If
                        bReturnVal = gActiveCAD.NextSelected(eHandle)
                    Next

                    ' Unit scaling matches the single-entity case, but rounding here is fixed at 3
                    ' places rather than RoundUnits.
                    If udtGlobal.iUnits = 1 Then dTotalDistance = dTotalDistance * udtGlobal.dUnits
                    lblCmd.Text = "Length of selected objects = " & Math.Round(dTotalDistance, 3)
                Case 0
                    lblCmd.Text = ""
            End Select

            Exit Sub

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Maps a layer number to a display label; numbers not listed return Nothing because the
    ''' function result is never assigned.
    ''' </summary>
    Friend Function GetObjectType(ByVal lELayer As Long) As String

        Select Case lELayer
            Case 1
                GetObjectType = "Cut Line"

            Case 14
                GetObjectType = "Sew Line"

            Case 8
                GetObjectType = "Internal Line"

            Case 11
                GetObjectType = "Cut Out"

            Case 7
                GetObjectType = "Grainline"

            Case 5
                GetObjectType = "Grade Line"

            Case 13
                GetObjectType = "Drill Hole"

            Case 15
                GetObjectType = "Text"

            Case 40
                GetObjectType = "Dart Leg"

            Case 49
                GetObjectType = "Foldline"

            Case 4
                GetObjectType = "Notch"

            Case 6
                GetObjectType = "Mirror Line"

            Case 80
                GetObjectType = "T Notch"

            Case 81
                GetObjectType = "Castle Notch"

            Case 82
                GetObjectType = "Check Notch"

            Case 83
                GetObjectType = "U Notch"

            Case 84
                GetObjectType = "Valid Boundary"

            Case 85
                GetObjectType = "Valid Internal Line"

            Case 86
                GetObjectType = "Valid Internal Cut Out"

            Case 87
                GetObjectType = "Valid Sewline"

            Case Else
                Exit Function
        End Select

    End Function

    ''' <summary>
    ''' Fills gTempEHandles with the selected handles in the order SortSelected returns, stores
    ''' their count in giEntityCount and returns it. The array gets one more slot than the selection
    ''' count, and slots past the sorted count keep their default value. On an exception the
    ''' function returns 0 and giEntityCount keeps its earlier value.
    ''' </summary>
    Friend Function GetSortedEntityCounter() As Integer

        Dim l, lSelectionCount As Long
        Dim tempList As ArrayList
        Dim lSortedCount As Long

        Try
            lSelectionCount = gActiveCAD.GetSelectionCount()
            ReDim gTempEHandles(0 To lSelectionCount)

            tempList = gActiveCAD.SortSelected(lSortedCount)
            ' The copy is skipped when the sort returns no entries, leaving the freshly sized
            ' array at default values.
            If lSortedCount > 0 Then
                For l = 0 To CLng(lSortedCount - 1)
                    gTempEHandles(l) = tempList.Item(l)
                Next l
            End If
            giEntityCount = lSortedCount
            GetSortedEntityCounter = CInt(lSortedCount)
        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, ex)

        End Try

    End Function

    ''' <summary>
    ''' Erases degenerate entities across the whole drawing, not just the selection. These are kinds
    ''' 1, 3 and 8 shorter than 0.15, and kinds 2, 7, 14 and 102 whose point 0 has an X of NaN.
    ''' Flagged entities are marked by selecting them, then erased and purged together.
    ''' </summary>
    Friend Sub DeleteInvalidObjects()

        Dim bReturnVal As Boolean
        Dim eHandle As Long
        Dim eLayer As Long
        Dim i As Integer = 0
        Dim dTemp As Double
        Dim ptTemp As Point2d
        Dim lLname As Long = 0&

        Try

            bReturnVal = gActiveCAD.First(eHandle)
            ' Clearing the selection first means only entities flagged by this walk are erased.
            gActiveCAD.DeSelectAll()

            Do Until bReturnVal = False
                eLayer = gActiveCAD.GetKind(eHandle)

                ' Until udtPatterns.TagsDone reaches 1, every entity walked gets 0 written to
                ' XData slots 1 to 4.
                If udtPatterns.TagsDone < 1 Then
                    gActiveCAD.SetXData(eHandle, 1, lLname)
                    gActiveCAD.SetXData(eHandle, 2, lLname)
                    gActiveCAD.SetXData(eHandle, 3, lLname)
                    gActiveCAD.SetXData(eHandle, 4, lLname)
                End If

                Select Case eLayer
                    Case 1, 3, 8
                        gActiveCAD.EntityLength(eHandle, dTemp)
                        ' The test is strictly less than: a length of 0.1 is erased, while one of
                        ' exactly 0.15 is kept.
                        If dTemp < 0.15 Then
                            bReturnVal = gActiveCAD.SetSelected(eHandle, True)
                            i = i + 1
                        End If
                    Case 2, 7, 14, 102
                        Call GetPointBP(eHandle, 0, ptTemp)
                        If Double.IsNaN(ptTemp.X) Then
                            bReturnVal = gActiveCAD.SetSelected(eHandle, True)
                            i = i + 1
                        End If
                End Select

                bReturnVal = gActiveCAD.Next(eHandle)
            Loop
            ' Erase and purge run only if something was flagged.
            If gActiveCAD.IsAnythingSelected = True Then
                bReturnVal = gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
                bReturnVal = gActiveCAD.DeSelectAll()
            End If

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Erases symbol entities of kind 14 whose extents collapse to a single point, and reports how
    ''' many were erased in a message box.
    ''' </summary>
    Friend Sub DeleteEmptySymbolDefinitions()

        Dim bReturnVal As Boolean
        Dim eHandle As Long
        Dim eLayer As Long
        Dim i As Integer = 0
        Dim ptExt1, ptExt2 As Point2d

        Try

            bReturnVal = gActiveCAD.First(eHandle)
            gActiveCAD.DeSelectAll()

            Do Until bReturnVal = False
                eLayer = gActiveCAD.GetKind(eHandle)
                Select Case eLayer
                    Case 14
                        gActiveCAD.GetEntityExtents(eHandle, ptExt1.X, ptExt1.Y, ptExt2.X, ptExt2.Y)
                        ' The corner coordinates are compared as they are. For example,
                        ' extents (2,5)-(2,5) count as empty, (-2,-5)-(2,5) do not.
                        If ptExt1.X = ptExt2.X And ptExt1.Y = ptExt2.Y Then
                            bReturnVal = gActiveCAD.SetSelected(eHandle, True)
                            i = i + 1
                        End If
                End Select

                bReturnVal = gActiveCAD.Next(eHandle)
            Loop

            If gActiveCAD.IsAnythingSelected = True Then
                bReturnVal = gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
                bReturnVal = gActiveCAD.DeSelectAll()
                ' The notice is shown only when the final DeSelectAll returns True; i holds the
                ' number of symbols flagged in the walk.
                If bReturnVal Then
                    sMsg = i & " empty symbols were erased."
                    iResponse = CustomBox(sMsg, 1)
                End If
            End If

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Walks every entity from First through Next and reads each kind; the drawing and the
    ''' selection are left unchanged.
    ''' </summary>
    Friend Function CheckForInvalidObjects() As Boolean

        Dim bReturnVal As Boolean
        Dim eHandle As Long
        Dim eLayer As Long

        Try

            bReturnVal = gActiveCAD.First(eHandle)

            Do Until bReturnVal = False
                eLayer = gActiveCAD.GetKind(eHandle)
                Select Case eLayer
                    Case 1, 2, 3, 7, 8, 14
                    Case Else
                End Select

                bReturnVal = gActiveCAD.Next(eHandle)
            Loop

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, ex)

        End Try

    End Function

End Module
