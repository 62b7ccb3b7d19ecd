' Handles the editor's drawing-level file commands: opening, clearing, printing, saving and
' exiting. The shared changed flag gbDrawingHasChanged and the numeric answer from a CustomBox
' prompt decide which branch each command takes. Saves go through SaveEditorFileAs, which builds a
' file name and extension from the save dialog, and then into SaveCADFile, which picks the
' engine's writer from udtGlobal.FileExt and updates the drawing name, paths and changed flag. The
' global glCurrUserTool carries the active command code between these routines, and most of them
' reset it to 0 on the way out. Recent file names live in the 20-slot gsRecentFiles array, which
' is loaded from and written back to a single SQL Server Compact row.
Option Strict Off
Option Explicit On

Imports CADEngineCameo
Imports System.Data.SqlServerCe
Imports System.IO

Module modEditorFileTools
    ''' <summary>
    ''' Shared scratch for prompt text and the CustomBox answer; each routine overwrites both before
    ''' reading them, so no value carries over between calls.
    ''' </summary>
    Private sMsg As String = ""
    Private iResponse As Integer = 0

    ''' <summary>
    ''' Opens the open-drawing dialog, first offering to save when the drawing is non-empty, has
    ''' changes and the tool code is not 2084; with tool code 2084 active the prompt is skipped and
    ''' the dialog opens directly.
    ''' </summary>
    Friend Sub OpenDrawing()

        Try

            If Not gActiveCAD.IsDrawingEmpty Then
                If gbDrawingHasChanged And glCurrUserTool <> 2084 Then
                    sMsg = My.Resources.str11083
                    iResponse = CustomBox(sMsg, 2)
                    ' A response of 2 saves before opening, 1 opens without saving, and any other
                    ' value leaves the current drawing open and does nothing.
                    Select Case iResponse
                        Case 2
                            ' Erased entities and unused symbol definitions are dropped before
                            ' writing, so they are not stored in the saved file.
                            gActiveCAD.PurgeErased()
                            gActiveCAD.UnloadUnusedSymbolDefinitions()
                            ' An unnamed drawing still has the default name, so it goes through
                            ' Save As; the open dialog then appears only if SaveCADFile sees tool
                            ' code 2086.
                            If gsDrawingName = "Drawing 1" Then
                                SaveEditorFileAs()
                            Else
                                ' A named drawing is rewritten in place at CurrPath plus its
                                ' stored name, extension included, and the undo history is reset
                                ' before the dialog opens.
                                gActiveCAD.SaveLAS(udtFilePaths.CurrPath & gsDrawingName)
                                giUndoLevel = 0
                                KillTempFiles()
                                frmOpenCAD.ShowDialog()
                            End If
                        Case 1
                            frmOpenCAD.ShowDialog()
                        Case Else
                            Exit Sub
                    End Select
                Else
                    frmOpenCAD.ShowDialog()
                    Exit Sub
                End If
            Else
                frmOpenCAD.ShowDialog()
            End If
            Exit Sub

        Catch ex As Exception
            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the editor to an empty, unnamed drawing. A changed drawing is cleared only on a
    ''' response of 2; a response of 1 returns before the tool reset at the end, while any other
    ''' response skips clearing but still runs that reset.
    ''' </summary>
    Friend Sub ClearCurrentDrawing()
        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try
            If Not gActiveCAD.IsDrawingEmpty Then
                If gbDrawingHasChanged Then
                    sMsg = My.Resources.str410
                    iResponse = CustomBox(sMsg, 2)
                    Select Case iResponse
                        Case 2
                            ' Clearing comes before purging, so the purge and symbol unload act on
                            ' the now-empty drawing; giUndoLevel then returns to 0 and the temp
                            ' files are removed.
                            gActiveCAD.ClearDrawing()
                            gActiveCAD.PurgeErased()
                            gActiveCAD.UnloadUnusedSymbolDefinitions()
                            gbDrawingHasChanged = False
                            gsDrawingName = "Drawing 1"
                            frmEditor.sbDrawingName.Caption = "Drawing Name:  " & gsDrawingName
                            giUndoLevel = 0
                            KillTempFiles()
                        Case 1
                            Exit Sub
                    End Select
                Else
                    gActiveCAD.ClearDrawing()
                    gActiveCAD.PurgeErased()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    gbDrawingHasChanged = False
                    gsDrawingName = "Drawing 1"
                    frmEditor.sbDrawingName.Caption = "Drawing Name:  " & gsDrawingName
                    giUndoLevel = 0
                    KillTempFiles()
                End If
            Else
                ' An empty drawing needs no clearing, only the default name and caption;
                ' giUndoLevel keeps its value on this path.
                gsDrawingName = "Drawing 1"
                frmEditor.sbDrawingName.Caption = "Drawing Name:  " & gsDrawingName
            End If
            glCurrUserTool = 0
            ' This runs after any reset of giUndoLevel, so in the clearing branches it zeroes slot
            ' 0 of glPrevUndoTool.
            glPrevUndoTool(giUndoLevel) = 0
            lblCmd.Text = ""

        Catch ex As Exception
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints by saving a temporary .tdr copy under the system Contents folder, setting the
    ''' engine's print options from udtPrint, printing that copy and then deleting it. The HTML help
    ''' page is generated first, before the setup calls that pass gsPrintHelpHTML to the engine.
    ''' </summary>
    Friend Sub PrintDrawing()
        Dim sFN As String = ""
        Dim sMsg2 As String = ""

        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try

            GeneratePrintScreenHelpHTML()

            ' A response of 2 turns marks on in the shared udtPrint, so the setting also holds for
            ' later prints; any other answer prints without marks.
            If Not udtPrint.PrintMarks Then
                sMsg = "Registration marks and page numbering are turned off.  Turn registration marks and page numbering on before printing?"
                iResponse = CustomBox(sMsg, 2)
                If iResponse = 2 Then
                    udtPrint.PrintMarks = True
                End If
            End If

            ' CheckForAllBlocks returns True when at least one valid entity is not of kind 14, so
            ' the three-choice prompt appears only then; a response of 2 prints anyway and any
            ' other answer resets the tool and exits.
            If CheckForAllBlocks() Then
                sMsg = My.Resources.str10040
                sMsg2 = "  " & My.Resources.str10041
                iResponse = CustomBox(sMsg & sMsg2, 3)
                Select Case iResponse
                    Case 2
                        ' This branch keeps the full drawing name, extension included, so a
                        ' drawing named Bracket.tdr becomes Contents\Bracket.tdr.tdr; the other
                        ' branch strips the extension first and gives Contents\Bracket.tdr.
                        sFN = gsDrawingName
                        ' When no extension is set, FileExt defaults to ".tdr". The temporary copy
                        ' always takes ".tdr" with its dot.
                        If udtGlobal.FileExt = "" Then udtGlobal.FileExt = ".tdr"
                        sFN = gsSystemPath & "\Contents\" & sFN & ".tdr"
                        gActiveCAD.SaveLAS((sFN))
                        giUndoLevel = 0
                        gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                        gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                        gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                        gActiveCAD.SetPrintHelpFile(gsPrintHelpHTML)
                        gActiveCAD.SetPrintSetup(True)
                        gActiveCAD.EnablePrintScale(True)
                        gActiveCAD.EnableTileSelect(True)
                        gActiveCAD.EnablePieceSelect(True)
                        ' A mark style of -1 is passed when marks are off; otherwise the style
                        ' chosen in udtPrint is used.
                        If udtPrint.PrintMarks Then
                            gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                        Else
                            gActiveCAD.SetPrintReferenceMarkStyle(-1)
                        End If
                        ' The extra parentheses pass sFN by value, so the engine call cannot
                        ' change the path that Kill deletes later.
                        gActiveCAD.PrintFile((sFN))
                    Case 1
                        glCurrUserTool = 0
                        Exit Sub
                    Case Else
                        glCurrUserTool = 0
                        Exit Sub
                End Select
            Else
                sFN = GetFileNameWithoutExtension(gsDrawingName)
                If udtGlobal.FileExt = "" Then udtGlobal.FileExt = ".tdr"
                sFN = gsSystemPath & "\Contents\" & sFN & ".tdr"
                gActiveCAD.SaveLAS((sFN))
                giUndoLevel = 0
                gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                gActiveCAD.SetPrintHelpFile(gsPrintHelpHTML)
                gActiveCAD.SetPrintSetup(True)
                gActiveCAD.EnablePrintScale(True)
                gActiveCAD.EnableTileSelect(True)
                gActiveCAD.EnablePieceSelect(True)
                If udtPrint.PrintMarks Then
                    gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                Else
                    gActiveCAD.SetPrintReferenceMarkStyle(-1)
                End If
                gActiveCAD.PrintFile((sFN))
            End If

            ' This line is reached only after a print in either branch, because every cancelling
            ' answer exits earlier; it removes the temporary copy the print used.
            Kill((sFN))
            glCurrUserTool = 0
            lblCmd.Text = ""

        Catch ex As Exception
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the application, offering to save a changed drawing first. When the close is
    ''' abandoned, it sets gbCancelExit, clears gbProgramClosing and resets the tool code.
    ''' </summary>
    Friend Sub ExitProgram()
        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try
            ' Application.Exit only requests the close and returns, so the checks below still run
            ' outside retail mode.
            If Not gbRetailMode Then
                Application.Exit()
            End If

            ' An empty or unchanged drawing exits without a prompt.
            If gActiveCAD.IsDrawingEmpty Or Not gbDrawingHasChanged Then
                ' With tool code 1092 active, the companion executable in the system folder is
                ' started before exiting, provided it exists and is not already running. And does
                ' not short-circuit, so CheckIfRunning and File.Exists run for every tool code.
                If glCurrUserTool = 1092 And Not CheckIfRunning("Cameo8.exe") And File.Exists(gsSystemPath & "\Cameo8.exe") Then
                    Process.Start(gsSystemPath & "\Cameo8.exe")
                End If
                Application.Exit()
                Exit Sub
            End If

            sMsg = My.Resources.str11083
            iResponse = CustomBox(sMsg, 3)
            Select Case iResponse
                Case 2
                    gActiveCAD.PurgeErased()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    ' Unnamed drawings go through Save As with tool code 2088; SaveCADFile resets
                    ' the tool code to 0, so the 1092 check below cannot match on this path.
                    If gsDrawingName = "Drawing 1" Or gsDrawingName = Nothing Or gsDrawingName = String.Empty Then
                        glCurrUserTool = 2088
                        SaveEditorFileAs()
                    Else
                        ' Only a save that reports success clears the changed flag, and the check
                        ' below depends on that.
                        Dim bDidItSave As Boolean = gActiveCAD.SaveLAS(udtFilePaths.CurrPath & gsDrawingName)
                        If bDidItSave Then
                            gbDrawingHasChanged = False
                        End If
                    End If
                    ' If the flag is still set, the save failed or the Save As dialog was closed
                    ' without a file name, so the exit is cancelled and the changes are kept.
                    If gbDrawingHasChanged Then
                        gbCancelExit = True
                        gbProgramClosing = False
                        glCurrUserTool = 0
                        Exit Sub
                    End If
                    If glCurrUserTool = 1092 And Not CheckIfRunning("Cameo8.exe") And File.Exists(gsSystemPath & "\Cameo8.exe") Then
                        Process.Start(gsSystemPath & "\Cameo8.exe")
                    End If
                    Application.Exit()
                ' A response of 1 discards the changes and exits; any other response cancels the
                ' exit.
                Case 1
                    gbDrawingHasChanged = False
                    If glCurrUserTool = 1092 And Not CheckIfRunning("Cameo8.exe") And File.Exists(gsSystemPath & "\Cameo8.exe") Then
                        Process.Start(gsSystemPath & "\Cameo8.exe")
                    End If
                    Application.Exit()
                Case Else
                    gbCancelExit = True
                    gbProgramClosing = False
                    glCurrUserTool = 0
                    Exit Sub
            End Select
            Exit Sub

        Catch ex As Exception
            GeneralErrorNoDialog(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the entities from First through Next and returns True at the first valid entity of
    ''' kind 14; an empty drawing or an exception gives False. The selection is cleared first, so
    ''' the caller loses any current selection.
    ''' </summary>
    Friend Function CheckBlocks() As Boolean
        Dim lhEnt As Long = -1
        Dim bUnlockGroup As Boolean

        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        CheckBlocks = False

        Try
            bUnlockGroup = gActiveCAD.DeSelectAll()
            bUnlockGroup = gActiveCAD.First(lhEnt)
            While bUnlockGroup
                ' The kind is read before the validity check, but only valid entities count toward
                ' the result.
                Dim gKind As Long = gActiveCAD.GetKind(lhEnt)
                If gActiveCAD.IsValid(lhEnt) Then
                    If gKind = 14 Then
                        CheckBlocks = True
                        Exit While
                    End If
                End If
                bUnlockGroup = gActiveCAD.Next(lhEnt)
            End While

        Catch ex As Exception
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Function

    ''' <summary>
    ''' Same walk as CheckBlocks with the test inverted: returns True at the first valid entity
    ''' whose kind is not 14, and False when every valid entity has kind 14 or the drawing is empty.
    ''' </summary>
    Friend Function CheckForAllBlocks() As Boolean
        Dim lhEnt As Long = -1
        Dim bUnlockGroup As Boolean

        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        CheckForAllBlocks = False

        Try
            bUnlockGroup = gActiveCAD.DeSelectAll()
            bUnlockGroup = gActiveCAD.First(lhEnt)
            While bUnlockGroup
                Dim gKind As Long = gActiveCAD.GetKind(lhEnt)
                If gActiveCAD.IsValid(lhEnt) Then
                    If Not gKind = 14 Then
                        CheckForAllBlocks = True
                        Exit While
                    End If
                End If
                bUnlockGroup = gActiveCAD.Next(lhEnt)
            End While

        Catch ex As Exception
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Function

    ''' <summary>
    ''' Groups the current selection into a new symbol with an automatic reference point, moves the
    ''' last entity to layer 88 and shows that layer. Whether or not anything was selected, it ends
    ''' by deselecting everything, clearing and aborting the engine command, and resetting the tool
    ''' code.
    ''' </summary>
    Friend Sub CreateLayoutBlocks()
        Dim bUnlockGroup As Boolean
        Dim lhEnt As Long = -1
        Dim sSymName As String
        Dim sMsg2 As String

        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try
            sSymName = gActiveCAD.GetNewUniqueSymbolName()

            If gActiveCAD.IsAnythingSelected() Then

                bUnlockGroup = gActiveCAD.SymbolCreateAutoRefPoint(sSymName)
                If bUnlockGroup = False Then
                    sMsg2 = "Objects were not grouped.  Please try again."
                    CustomBox(sMsg2, 1)
                    glCurrUserTool = 0
                    Exit Sub
                End If

                ' Last returns the final entity in the drawing, which this code treats as the
                ' symbol just created; that entity is selected and placed on layer 88.
                bUnlockGroup = gActiveCAD.Last(lhEnt)
                bUnlockGroup = gActiveCAD.SetSelected(lhEnt, True)
                gActiveCAD.SetLayer(lhEnt, 88)
                gActiveCAD.SetLayerDisplay(88, True)
                gActiveCAD.RedrawTool()
            End If
            bUnlockGroup = gActiveCAD.DeSelectAll()
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            glCurrUserTool = 0

        Catch ex As Exception
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a file name to the 20-slot recent list and writes all 20 slots back to the
    ''' TDRRecentFiles row with ID 0. A name already in the list, matched by exact string
    ''' comparison, leaves both the list and the database unchanged.
    ''' </summary>
    Friend Sub WriteRecentFiles(sFileName As String)
        Dim cDBConn As New SqlServerCe.SqlCeConnection(gsStylesData), cDBCmd As New SqlServerCe.SqlCeCommand()
        Dim sSQL As String
        Dim bFileMatch As Boolean = False

        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        'see if the file name that is being saved already exists in the recent file list
        Dim i As Integer
        For i = 0 To 19
            If sFileName = gsRecentFiles(i) Then
                bFileMatch = True
                Exit For
            End If
        Next i
        If bFileMatch Then Exit Sub

        'If it does not exist, add the current file name to the recent files list.  If the list is full, replace the
        'last file with the current file
        For i = 0 To 18
            ' The name goes into the first slot that is empty or Nothing. For example, with slots
            ' 0 to 4 filled, the loop reaches i=4, finds slot 5 empty and stores the name there.
            ' When all 20 slots are filled, i reaches 18 and slot 19 is overwritten, so slots 0 to
            ' 18 stay fixed once the list is full.
            If gsRecentFiles(i) = "" Or gsRecentFiles(i) Is Nothing Then
                gsRecentFiles(i) = sFileName
                Exit For
            Else
                If gsRecentFiles(i + 1) = "" Or gsRecentFiles(i + 1) Is Nothing Then
                    gsRecentFiles(i + 1) = sFileName
                    Exit For
                Else
                    If (i + 1) = 19 Then
                        gsRecentFiles(i + 1) = sFileName
                        Exit For
                    End If
                End If
            End If
        Next i

        Try
            cDBCmd.Connection = cDBConn
            cDBConn.Open()
            sSQL = "UPDATE TDRRecentFiles SET " &
                    "Recent1 = @Recent1, " &
                    "Recent2 = @Recent2, " &
                    "Recent3 = @Recent3, " &
                    "Recent4 = @Recent4, " &
                    "Recent5 = @Recent5, " &
                    "Recent6 = @Recent6, " &
                    "Recent7 = @Recent7, " &
                    "Recent8 = @Recent8, " &
                    "Recent9 = @Recent9, " &
                    "Recent10 = @Recent10, " &
                    "Recent11 = @Recent11, " &
                    "Recent12 = @Recent12, " &
                    "Recent13 = @Recent13, " &
                    "Recent14 = @Recent14, " &
                    "Recent15 = @Recent15, " &
                    "Recent16 = @Recent16, " &
                    "Recent17 = @Recent17, " &
                    "Recent18 = @Recent18, " &
                    "Recent19 = @Recent19, " &
                    "Recent20 = @Recent20 " &
                    "WHERE ID = 0"
            cDBCmd.CommandText = sSQL
            For i = 0 To 19
                ' Parameters are added in slot order, Recent1 for slot 0 through Recent20 for slot
                ' 19, and Nothing is sent as an empty string rather than NULL.
                cDBCmd.Parameters.AddWithValue("@Recent" & (i + 1), If(gsRecentFiles(i), ""))
            Next i
            ' Only the row with ID 0 is updated; if that row does not exist, the UPDATE affects no
            ' rows and raises no error.
            cDBCmd.ExecuteNonQuery()

        Catch ex As Exception
            GeneralError(sCurrentProcedure, ex)

        Finally
            cDBConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the recent list from the first row of TDRRecentFiles into gsRecentFiles. Columns
    ''' Recent1 to Recent20 map to slots 0 to 19, a NULL column leaves its slot unchanged, and an
    ''' empty table changes nothing.
    ''' </summary>
    Friend Sub GetRecentFiles()
        Dim dt As New DataTable
        Dim drow As DataRow
        Dim cDBConn As New SqlServerCe.SqlCeConnection(gsStylesData)
        Dim sSQL As String

        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try
            sSQL = "SELECT * FROM TDRRecentFiles"
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSQL, cDBConn)
            ' Fill opens and closes the connection itself, so no explicit Open is needed.
            da.Fill(dt)
            If (dt.Rows.Count <> 0) Then
                drow = dt.Rows(0)
                For i As Integer = 0 To 19
                    If Not DBNull.Value.Equals(drow("Recent" & (i + 1))) Then
                        gsRecentFiles(i) = drow("Recent" & (i + 1))
                    End If
                Next i
            End If

        Catch ex As Exception
            GeneralError(sCurrentProcedure, ex)

        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the Save As dialog, builds a file name and extension from the user's choice, and
    ''' passes them to SaveCADFile. The preselected filter follows the tool code: 1090 selects DXF,
    ''' 1091 selects PNG, and any other code selects the native format. Closing the dialog without a
    ''' name returns without saving.
    ''' </summary>
    Friend Sub SaveEditorFileAs()
        Dim sCADFileName As String
        Dim sPathName As String
        Dim sProjName As String

        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try
            Select Case glCurrUserTool
                Case 1090
                    frmEditor.SD1.FilterIndex = 2
                Case 1091
                    frmEditor.SD1.FilterIndex = 3
                Case Else
                    frmEditor.SD1.FilterIndex = 1
            End Select
            frmEditor.SD1.FileName = ""
            frmEditor.SD1.InitialDirectory = udtFilePaths.LastCADSavePath
            frmEditor.SD1.Title = "Save As"
            frmEditor.SD1.Filter = "Tech Drawing (*.tdr)|*.tdr|Vector File (*.dxf)|*.dxf|Raster File (*.png)|*.png"
            frmEditor.SD1.OverwritePrompt = True
            frmEditor.SD1.ShowDialog()
            If Len(frmEditor.SD1.FileName) = 0 Then Exit Sub
            ' DirectoryInfo.Name gives the last path segment, and trimming that many characters
            ' leaves the folder with its trailing separator. For example, C:\Plans\My Part.tdr
            ' gives C:\Plans\ here and the base name My Part, which then passes through
            ' ReplaceSpace and ReplaceApostrophe with an underscore.
            sProjName = New IO.DirectoryInfo(frmEditor.SD1.FileName).Name
            sPathName = Left(frmEditor.SD1.FileName, Len(frmEditor.SD1.FileName) - Len(New IO.DirectoryInfo(frmEditor.SD1.FileName).Name))
            sCADFileName = GetFileNameWithoutExtension(frmEditor.SD1.FileName)
            sCADFileName = ReplaceSpace(sCADFileName, "_")
            sCADFileName = ReplaceApostrophe(sCADFileName, "_")
            ' udtGlobal.FileExt is stored here without a dot, which matches the values SaveCADFile
            ' selects on.
            If frmEditor.SD1.FilterIndex = 1 Then
                sCADFileName = sCADFileName & ".tdr"
                udtGlobal.FileExt = "tdr"
            ElseIf frmEditor.SD1.FilterIndex = 2 Then
                sCADFileName = sCADFileName & ".dxf"
                udtGlobal.FileExt = "dxf"
            ElseIf frmEditor.SD1.FilterIndex = 3 Then
                sCADFileName = sCADFileName & ".png"
                udtGlobal.FileExt = "png"
            ElseIf frmEditor.SD1.FilterIndex = 4 Then
                sCADFileName = sCADFileName & ".tdr"
                udtGlobal.FileExt = "tdr"
            Else
                sCADFileName = sCADFileName & ".pat"
                udtGlobal.FileExt = "pat"
            End If

            SaveCADFile(sCADFileName, sPathName)

        Catch ex As Exception
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the drawing to sPathName &amp; sFileName with the writer chosen by udtGlobal.FileExt,
    ''' and on success updates the remembered paths, drawing name and caption. The construction and
    ''' handle points are hidden during the write and restored afterwards, and the tool code is
    ''' reset to 0 at the end unless an exception is raised.
    ''' </summary>
    Friend Sub SaveCADFile(sFileName As String, sPathName As String)
        Dim lWid As Long = 0
        Dim lHgt As Long = 0
        Dim bSaveResult As Boolean = False
        Dim bHadConstructionPoint As Boolean

        Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try
            ' Processes pending window messages before the engine starts writing.
            Application.DoEvents()

            'check whether the construction point is showing.  If so turn it off
            bHadConstructionPoint = gActiveCAD.GetConstructionPoint()
            If bHadConstructionPoint Then
                gActiveCAD.SetConstructionPoint(False)
                gActiveCAD.SetHandlePoint(False)
                gActiveCAD.RedrawTool()
            End If

            ' jpg, png and bmp go to SaveBitmap, dxf goes to SaveDXF, and any other value,
            ' including a dotted .tdr, goes to the native SaveLAS writer. Every branch resets
            ' giUndoLevel and removes temp files, whatever the result.
            Select Case udtGlobal.FileExt
                Case "jpg", "png", "bmp"
                    gActiveCAD.SaveBitmap(sPathName & sFileName, lWid, lHgt)
                    giUndoLevel = 0
                    KillTempFiles()
                Case "dxf"
                    bSaveResult = gActiveCAD.SaveDXF(sPathName & sFileName)
                    giUndoLevel = 0
                    KillTempFiles()
                Case Else
                    bSaveResult = gActiveCAD.SaveLAS(sPathName & sFileName)
                    giUndoLevel = 0
                    KillTempFiles()
            End Select

            ' SaveBitmap's result is not captured, so after a bitmap save bSaveResult stays False
            ' and the paths, name and caption keep their old values; they change only after a DXF
            ' or native save reports success.
            If bSaveResult Then
                udtFilePaths.LastCADSavePath = sPathName
                udtFilePaths.CurrPath = sPathName
                gsDrawingName = sFileName
                frmEditor.sbDrawingName.Caption = "Drawing Name: " & sFileName
            End If

            'check whether the construction point was on.  If so, turn it back on
            If bHadConstructionPoint Then
                gActiveCAD.SetConstructionPoint(True)
                gActiveCAD.SetHandlePoint(True)
                gActiveCAD.RedrawTool()
            End If

            ' Tool code 2086 continues into the open-drawing dialog once the save call returns,
            ' whether or not it succeeded.
            If glCurrUserTool = 2086 Then frmOpenCAD.ShowDialog()
            UpdateSettings()
            glCurrUserTool = 0
            lblCmd.Text = ""
            ' The changed flag is cleared only when a native save reports success.
            If bSaveResult And udtGlobal.FileExt <> "dxf" Then gbDrawingHasChanged = False

        Catch ex As Exception
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

End Module
