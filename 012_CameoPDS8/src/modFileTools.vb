' Handles the file-level commands of the CAD editor held in gActiveCAD: opening, clearing, saving,
' exporting a DXF cut file, printing, reprinting and exiting, plus the recent-files list kept in a
' SQL Server Compact table. Most commands follow the same path: check whether the drawing is empty
' or changed, ask through CustomBox, save through SaveFileAs or SaveLAS, then reset shared globals
' such as giUndoLevel, glCurrUserTool and lblCmd. SaveFileAs picks the name and format and hands
' off to SaveCADFile, which writes the file and, on success, records the folder and drawing name
' that later in-place saves reuse. The module fields sMsg and iResponse are shared scratch for
' prompt text and answers. WriteRecentFiles, GetRecentFiles and ClearRecentFiles keep the 20-slot
' gsRecentFiles array in step with the table row whose ID is 0.
Imports System.IO
Imports System.Data.SqlServerCe

Module modFileTools

#Region "******** Variable Declarations *********"

  ''' <summary>
  ''' Shared prompt text for every method here that does not declare its own sMsg; each sets it
  ''' right before calling CustomBox, so no value carries over from one command to the next.
  ''' </summary>
  Dim sMsg As String
	''' <summary>
	''' Holds the MsgResponse answer from the most recent CustomBox call; each method reads it
	''' straight after asking, so its value between commands has no meaning.
	''' </summary>
	Dim iResponse As Integer = 0

#End Region

  ''' <summary>
  ''' Shows frmOpen after settling unsaved work: an empty or unchanged drawing goes straight to the
  ''' dialog, while a changed one asks whether to save first. Cancel leaves both the drawing and the
  ''' dialog alone.
  ''' </summary>
  Friend Sub OpenDrawing()

    Try
      ' IsDrawingEmpty gates everything, so an empty drawing never prompts, even when
      ' gbDrawingHasChanged is set.
      If gActiveCAD.IsDrawingEmpty() = False Then
        ' The save prompt is skipped when the current tool is 2084, so in that case the dialog
        ' opens with the changes still unsaved in memory.
        If gbDrawingHasChanged = True And glCurrUserTool <> 2084 Then
          sMsg = My.Resources.str11083       'Do you want to save the changes to this drawing?
          iResponse = CustomBox(sMsg, aType:=MsgType.YES_NO_CANCEL)
          Select Case iResponse
            Case MsgResponse.yes
              ' Erased objects are purged and unused symbol definitions unloaded before the save,
              ' the same clean-up ExitProgram performs before it saves.
              gActiveCAD.PurgeErased()
              gActiveCAD.UnloadUnusedSymbolDefinitions()
              ' An untitled drawing still carries the default name, so it needs a name and format
              ' from SaveFileAs; on that path frmOpen is not shown here, and the open dialog only
              ' follows if SaveCADFile sees the KEY_RECENT_FILES tool.
              If gsDrawingName = "Drawing 1" Then
                SaveFileAs()
              Else
                ' A named drawing is saved back over udtFilePaths.CurrPath plus gsDrawingName, the
                ' folder and name SaveCADFile recorded on the last successful save; the undo level
                ' and temporary files are reset before the dialog opens.
                gActiveCAD.SaveLAS(udtFilePaths.CurrPath & gsDrawingName)
                giUndoLevel = 0
                KillTempFiles()
                frmOpen.ShowDialog()
              End If
            Case MsgResponse.no
              ' No skips the save but still opens the dialog; the changes stay in memory and
              ' gbDrawingHasChanged is left as it was.
              frmOpen.ShowDialog()
            Case Else
          End Select
        Else
          frmOpen.ShowDialog()
        End If
      Else
        frmOpen.ShowDialog()
      End If

    Catch ex As Exception
      ' The method name is read by reflection so the error handler can report where the exception
      ' came from; every method in this module ends this way, with ExitProgram passing it to
      ' GeneralErrorNoDialog instead of GeneralError.
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Resets the editor to an empty untitled drawing. A changed drawing is cleared only when the
  ''' str410 prompt is answered Yes; No or Cancel leave it intact and return at once. An empty
  ''' drawing only gets its name and caption reset.
  ''' </summary>
  Friend Sub ClearCurrentDrawing()

    Try
      If gActiveCAD.IsDrawingEmpty() = False Then
        If gbDrawingHasChanged = True Then
          sMsg = My.Resources.str410
          iResponse = CustomBox(sMsg, aType:=MsgType.YES_NO_CANCEL)
          Select Case iResponse
            Case MsgResponse.yes
              ' Clearing, purging and unloading unused symbols empties the CAD state; the changed
              ' flag, default name, status caption, undo level and temporary files are then reset
              ' so the editor treats it as a new unsaved drawing.
              gActiveCAD.ClearDrawing()
              gActiveCAD.PurgeErased()
              gActiveCAD.UnloadUnusedSymbolDefinitions()
              gbDrawingHasChanged = False  'Added for V4.3 06/15/11
              gsDrawingName = "Drawing 1"
              frmPatterns.sbDrawingName.Caption = "Drawing Name:  " & gsDrawingName
              giUndoLevel = 0
              KillTempFiles()
            ' Both answers leave the drawing as it is and return before the undo slot and command
            ' label below are reset.
            Case MsgResponse.no, MsgResponse.cancel
              glCurrUserTool = gFunctionValue.KEY_NULL
              Exit Sub
          End Select
        Else
          ' An unchanged drawing has nothing to lose, so it is cleared without asking, using the
          ' same steps as the Yes answer.
          gActiveCAD.ClearDrawing()
          gActiveCAD.PurgeErased()
          gActiveCAD.UnloadUnusedSymbolDefinitions()
          gbDrawingHasChanged = False  'Added for V4.3 06/15/11
          gsDrawingName = "Drawing 1"
          frmPatterns.sbDrawingName.Caption = "Drawing Name:  " & gsDrawingName
          giUndoLevel = 0
          KillTempFiles()
        End If
      Else
        ' An empty drawing only needs its name and caption reset; giUndoLevel is not touched here,
        ' so the slot reset below uses whatever level it already had.
        gsDrawingName = "Drawing 1"
        frmPatterns.sbDrawingName.Caption = "Drawing Name:  " & gsDrawingName
      End If
      glCurrUserTool = gFunctionValue.KEY_NULL

      ' Blanks the previous-tool record at the current undo level, which is 0 after either
      ' clearing branch above.
      glPrevUndoTool(giUndoLevel) = gFunctionValue.KEY_NULL
      lblCmd.Text = String.Empty

    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Prints by saving the drawing to a temporary file in the Contents folder, configuring the print
  ''' settings from udtPrint, handing that file to PrintFile and then deleting it. When
  ''' CheckForAllBlocks finds objects that are not symbols, the user is warned first and may stop
  ''' before the print setup.
  ''' </summary>
  Friend Sub PrintDrawing()

    ' Stays empty unless a temporary file was written, which is how the deletion at the end knows
    ' whether there is anything to remove.
    Dim sLASFilePath As String = String.Empty
    Try

      ' Runs before any print setting is made, ahead of the print setup being given
      ' gsPrintHelpHTML.
      GeneratePrintScreenHelpHTML()

      ' Yes turns the marks on in udtPrint itself, so the choice persists for later prints and
      ' reprints; No leaves them off for this print only in the sense that nothing is changed.
      If udtPrint.PrintMarks = False Then
        sMsg = "Registration marks and page numbering are turned off.  Turn registration marks and page numbering on before printing?"
        iResponse = CustomBox(sMsg, aType:=MsgType.YES_NO)
        Select Case iResponse
          Case MsgResponse.yes
            udtPrint.PrintMarks = True
          Case Else
        End Select
      End If

      ' True means at least one valid object is not a symbol, so the user gets the warning and can
      ' go on, stop, or cancel; if every valid object is a symbol, or there are none, the print
      ' goes ahead without this prompt.
      If CheckForAllBlocks() = True Then
        sMsg = My.Resources.str10040     'You may have looked at an image - either in a pattern, symbol or style.  When you print, cameo
        'actually prints what you look at.  Because you may not wish to print a detailed image, you should
        'set up a 'print blocks' to choose window and zoom size.  A 'print blocks' also allows you to 
        'choose between selecting the entire pattern or only certain areas of the pattern for printing.
        'When saving the LAS file, you should also set up a 'print blocks', as this is how your pattern or
        'style will be printed by your customer.
        sMsg = sMsg & "  " & My.Resources.str10041   'Do you want to continue to the Print Setup dialog box ?
        iResponse = CustomBox(sMsg, aType:=MsgType.YES_NO_CANCEL)
        Select Case iResponse
          Case MsgResponse.yes
            ' The grid question is asked only when the grid layer both holds data and is
            ' displayed.
            If gActiveCAD.GetLayerHasData(Header.grid) = True And gActiveCAD.GetLayerDisplay(Header.grid) = True Then
              sMsg = "The grid is currently visible.  Print the grid?"
              iResponse = CustomBox(sMsg, aType:=MsgType.YES_NO)
              Select Case iResponse
                Case MsgResponse.no
                  ' No unlocks and hides the grid layer and redraws before the temporary file is
                  ' saved; the layer stays hidden after printing, since nothing here turns it back
                  ' on.
                  gActiveCAD.SetLayerLock(Header.grid, False)
                  gActiveCAD.SetLayerDisplay(Header.grid, False)
                  gActiveCAD.RedrawTool()
                Case Else
              End Select
            End If

            ' The temporary name is the drawing's stem plus udtGlobal.FileExt under
            ' gsSystemPath\Contents; for example a stem of Shirt with FileExt still empty gives
            ' Contents\Shirt.pat, because the empty extension is first set to .pat and stored back
            ' into udtGlobal.
            sLASFilePath = GetFileNameWithoutExtension(gsDrawingName)
            If udtGlobal.FileExt = String.Empty Then udtGlobal.FileExt = ".pat"
            sLASFilePath = gsSystemPath & "\Contents\" & sLASFilePath & udtGlobal.FileExt

            ' The drawing is saved before PrintFile because printing is given the file path, not
            ' the editor contents; the undo level is reset after the save.
            gActiveCAD.SaveLAS(sLASFilePath)
            giUndoLevel = 0

            ' Every print option is pushed from udtPrint, the help file and reprint folder are
            ' set, and scale, tile and piece selection are enabled in the print setup before
            ' PrintFile is called.
            gActiveCAD.SetPrintScale(udtPrint.PrintScale)
            gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
            gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
            gActiveCAD.SetPrintHelpFile(gsPrintHelpHTML)
            gActiveCAD.SetRestorePrintFolder(gsReprintPath)
            gActiveCAD.SetPrintSetup(True)
            gActiveCAD.EnablePrintScale(True)
            gActiveCAD.EnableTileSelect(True)
            gActiveCAD.EnablePieceSelect(True)
            If udtPrint.PrintMarks = True Then
              gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
            Else
              ' -1 is sent as the mark style when marks are off; RePrintStyle sends the same value
              ' in that case.
              gActiveCAD.SetPrintReferenceMarkStyle(-1)
            End If

            gActiveCAD.PrintFile(sLASFilePath)
          ' No returns at once without printing; no temporary file was created on this path, so
          ' there is nothing to delete.
          Case MsgResponse.no
            glCurrUserTool = gFunctionValue.KEY_NULL
            Exit Sub
          ' Cancel falls through with sLASFilePath still empty, so nothing is printed or deleted
          ' and only the tool and command label are reset.
          Case Else
        End Select

      Else
        ' When every object is a symbol the warning is skipped and the grid question, save and
        ' print setup follow directly, in the same order as the Yes branch above.
        If gActiveCAD.GetLayerHasData(Header.grid) = True And gActiveCAD.GetLayerDisplay(Header.grid) = True Then
          sMsg = "The grid is currently visible.  Print the grid?"
          iResponse = CustomBox(sMsg, aType:=MsgType.YES_NO)
          Select Case iResponse
            Case MsgResponse.no
              gActiveCAD.SetLayerLock(Header.grid, False)
              gActiveCAD.SetLayerDisplay(Header.grid, False)
              gActiveCAD.RedrawTool()
            Case Else
          End Select
        End If

        sLASFilePath = GetFileNameWithoutExtension(gsDrawingName)
        If udtGlobal.FileExt = String.Empty Then udtGlobal.FileExt = ".pat"
        sLASFilePath = gsSystemPath & "\Contents\" & sLASFilePath & udtGlobal.FileExt

        gActiveCAD.SaveLAS(sLASFilePath)
        giUndoLevel = 0

        gActiveCAD.SetPrintScale(udtPrint.PrintScale)
        gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
        gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
        gActiveCAD.SetPrintHelpFile(gsPrintHelpHTML)
        gActiveCAD.SetRestorePrintFolder(gsReprintPath)
        gActiveCAD.SetPrintSetup(True)
        gActiveCAD.EnablePrintScale(True)
        gActiveCAD.EnableTileSelect(True)
        gActiveCAD.EnablePieceSelect(True)
        If udtPrint.PrintMarks = True Then
          gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
        Else
          gActiveCAD.SetPrintReferenceMarkStyle(-1)
        End If

        gActiveCAD.PrintFile(sLASFilePath)
      End If
      ' Deletes the temporary copy once PrintFile returns; an empty path means no file was written
      ' on this run.
      If sLASFilePath <> String.Empty Then Kill(sLASFilePath)

      glCurrUserTool = gFunctionValue.KEY_NULL
      lblCmd.Text = String.Empty

    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Closes the application, offering to save a changed drawing first and, for the Switch Program
  ''' command, starting Cameo8.exe from gsSystemPath when it is not already running. Cancelling the
  ''' prompt, or a save that leaves gbDrawingHasChanged set, keeps the program open.
  ''' </summary>
  Friend Sub ExitProgram()
    Try 'Added for V4.5 to fix the Switch Program bug
      ' Outside retail mode Application.Exit is requested at once, before the save prompt below is
      ' reached.
      If gbRetailMode <> True Then Application.Exit() 'Added for V4.2 08/15/11
      'Developed as a development tool only (not for release)

      If gActiveCAD.IsDrawingEmpty() = True Or gbDrawingHasChanged = False Then  'Is there data to save?
        ' With nothing to save, the only work left is the optional launch: Cameo8.exe is started
        ' only when the tool is KEY_SWITCH_PROGRAM, CheckIfRunning reports it is not running and
        ' the file exists.
        If glCurrUserTool = gFunctionValue.KEY_SWITCH_PROGRAM And Not CheckIfRunning("Cameo8.exe") Then  'related to Switch Program CAD command
          If File.Exists(gsSystemPath & "\Cameo8.exe") Then Process.Start(gsSystemPath & "\Cameo8.exe")
        End If
        Application.Exit()
      Else
        sMsg = My.Resources.str11083       'Do you want to save the changes to this drawing?
        iResponse = CustomBox(sMsg, aType:=MsgType.YES_NO_CANCEL)
        Select Case iResponse
          Case MsgResponse.yes
            ' Same clean-up as OpenDrawing performs before its save.
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()

            ' An untitled or unnamed drawing goes through SaveFileAs with the tool set to
            ' KEY_NEW_DRAWING, which SaveFileAs maps to the first, pat, filter; SaveCADFile clears
            ' gbDrawingHasChanged only when that native save succeeds.
            If gsDrawingName = "Drawing 1" Or gsDrawingName = Nothing Or gsDrawingName = String.Empty Then  'Save the new drawing as...
              glCurrUserTool = gFunctionValue.KEY_NEW_DRAWING
              SaveFileAs()
            Else
              ' A named drawing is saved in place; only a True result clears the changed flag,
              ' which decides whether the program may exit.
              Dim bSaved As Boolean = gActiveCAD.SaveLAS(udtFilePaths.CurrPath & gsDrawingName)
              If bSaved = True Then
                gbDrawingHasChanged = False ' + Added this 8/25/10 for V4.4
              End If

            End If

            ' A cancelled Save As or a failed save keeps the program open, as Cancel does.
            If gbDrawingHasChanged = True Then
              gbCancelExit = True
              gbProgramClosing = False
              glCurrUserTool = gFunctionValue.KEY_NULL
              Exit Sub
            End If

            ' After a successful save the program exits the same way as the No answer, launching
            ' Cameo8.exe first under the same three conditions.
            If glCurrUserTool = gFunctionValue.KEY_SWITCH_PROGRAM And Not CheckIfRunning("Cameo8.exe") Then  'related to Switch Program CAD command
              If File.Exists(gsSystemPath & "\Cameo8.exe") Then Process.Start(gsSystemPath & "\Cameo8.exe")
            End If

            Application.Exit()
          Case MsgResponse.no
            ' No clears the flag so the discarded changes are no longer treated as pending, then
            ' exits like a successful save.
            gbDrawingHasChanged = False
            If glCurrUserTool = gFunctionValue.KEY_SWITCH_PROGRAM And Not CheckIfRunning("Cameo8.exe") Then  'related to Switch Program CAD command
              If File.Exists(gsSystemPath & "\Cameo8.exe") Then Process.Start(gsSystemPath & "\Cameo8.exe")
            End If

            Application.Exit()
          Case Else
            ' Cancel, or any other answer, leaves everything open: gbCancelExit is raised,
            ' gbProgramClosing cleared and the tool reset before returning.
            gbCancelExit = True
            gbProgramClosing = False
            glCurrUserTool = gFunctionValue.KEY_NULL
            Exit Sub
        End Select
      End If

    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      ' Errors here go to GeneralErrorNoDialog rather than the GeneralError used by the other
      ' methods.
      GeneralErrorNoDialog(strProcName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Returns True as soon as it meets a valid object whose kind is KEY_SYMBOL, and False if none is
  ''' found or the walk throws first. Deselecting everything at the start is a side effect callers
  ''' keep.
  ''' </summary>
  Friend Function CheckBlocks() As Boolean

    ' Starts at -1; First and Next write the current object's index into it and return False when
    ' there is no object to move to, which ends the loop.
    Dim lIndex As Long = -1
    Dim bFound As Boolean
    Dim bFlag As Boolean

    Try

      bFlag = gActiveCAD.DeSelectAll
      bFlag = gActiveCAD.First(lIndex)
      Do While bFlag = True
        Dim iKind As Integer = gActiveCAD.GetKind(lIndex)
        ' Objects IsValid rejects are skipped, so they never decide the result.
        If gActiveCAD.IsValid(lIndex) Then
          If iKind = gFunctionValue.KEY_SYMBOL Then
            bFound = True
            Exit Do
          End If
        End If

        bFlag = gActiveCAD.Next(lIndex)
      Loop


    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    End Try

    ' bFound stays False when First finds nothing, so an empty drawing returns False.
    Return bFound

  End Function

  ''' <summary>
  ''' The opposite test to CheckBlocks: True when at least one valid object is not a KEY_SYMBOL,
  ''' False when every valid object is a symbol or there are none. PrintDrawing uses it to decide
  ''' whether to warn before printing, and it also deselects everything.
  ''' </summary>
  Friend Function CheckForAllBlocks() As Boolean

    Dim lIndex As Long = -1
    Dim bFound As Boolean
    Dim bFlag As Boolean

    Try

      bFlag = gActiveCAD.DeSelectAll
      bFlag = gActiveCAD.First(lIndex)
      Do While bFlag = True
        Dim iKind As Integer = gActiveCAD.GetKind(lIndex)
        If gActiveCAD.IsValid(lIndex) Then
          ' The first non-symbol is enough, so the walk stops there; for example a symbol, a
          ' symbol, then a line returns True on the third object.
          If iKind <> gFunctionValue.KEY_SYMBOL Then
            bFound = True
            Exit Do
          End If
        End If

        bFlag = gActiveCAD.Next(lIndex)
      Loop


    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    End Try

    ' After an exception the value reached so far is returned, which is False unless a non-symbol
    ' had already been seen.
    Return bFound

  End Function

  ''' <summary>
  ''' Groups the current selection into a new symbol under a fresh unique name and puts that symbol
  ''' on the layout layer, then ends the command whatever the outcome.
  ''' </summary>
  Friend Sub CreateLayoutBlocks()

    Dim bFlag As Boolean
    Dim sTmpBlock As String
    ' This local hides the module-level sMsg, so the failure text here does not touch the shared
    ' prompt field.
    Dim sMsg As String
    Dim lIndex As Long = -1

    Try
      ' The unique name is requested before the selection check, so it is fetched even when
      ' nothing is selected and then goes unused.
      sTmpBlock = gActiveCAD.GetNewUniqueSymbolName

      ' With nothing selected no symbol is made and control goes straight to the clean-up below.
      If gActiveCAD.IsAnythingSelected Then  ' + Fix for issues when no blocks or items are selected for V4.5.7 05/16/14
        bFlag = gActiveCAD.SymbolCreateAutoRefPoint(sTmpBlock)  ' + Fixes for V4.5.9 07/07/14
        If bFlag = False Then
          sMsg = "Objects were not grouped.  Please try again."
          CustomBox(sMsg, aType:=MsgType.OK)
          glCurrUserTool = gFunctionValue.KEY_NULL
        Else
          ' The last object in the drawing is taken to be the symbol just created; it is selected,
          ' moved to Header.layout, and that layer is made visible so the result shows after the
          ' redraw.
          bFlag = gActiveCAD.Last(lIndex)
          bFlag = gActiveCAD.SetSelected(lIndex, True)
          gActiveCAD.SetLayer(lIndex, Header.layout)
          gActiveCAD.SetLayerDisplay(Header.layout, True)
          gActiveCAD.RedrawTool()
        End If
      End If

      ' Runs after success, after failure and when nothing was selected, leaving no selection, no
      ' pending command and the tool reset.
      bFlag = gActiveCAD.DeSelectAll()
      gActiveCAD.ClearCommand()
      gActiveCAD.AbortTool()
      glCurrUserTool = gFunctionValue.KEY_NULL
    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Adds sFileName to the 20-slot gsRecentFiles list unless it is already there, then writes all
  ''' 20 slots to the ID 0 row of PDSRecentFiles. The database write happens even when the name was
  ''' already listed.
  ''' </summary>
  Friend Sub WriteRecentFiles(ByVal sFileName As String)

    Dim Conn As New SqlCeConnection(gsStylesData)
    Dim cmd As New SqlCeCommand
    Dim strSQL As String
    Dim i As Integer

    Dim bFileEntered As Boolean

    ' An exact match against any slot leaves the array unchanged and skips the insertion below.
    For i = 0 To 19
      If sFileName = gsRecentFiles(i) Then ' + Fix for issue when reopening the last opened file from the Recently Opened menu on 05/04/12
          bFileEntered = True
          Exit For
      End If
    Next

    If bFileEntered <> True Then
      ' Fills the first empty slot by checking slot i and then slot i+1 on each pass; with all 20
      ' full, the pass at i = 18 overwrites slot 19. Example: slots 0 to 2 filled and 3 empty puts
      ' the name in slot 3 on the pass at i = 2; with all full, the old slot 19 entry is replaced
      ' and slots 0 to 18 keep their names.
      For i = 0 To 18
        ' In Visual Basic comparing Nothing with String.Empty is already True, so the Is Nothing
        ' test covers the same case.
        If gsRecentFiles(i) = String.Empty Or gsRecentFiles(i) Is Nothing Then
          gsRecentFiles(i) = sFileName
          Exit For
        Else
          If gsRecentFiles(i + 1) = String.Empty Or gsRecentFiles(i + 1) Is Nothing Then
            gsRecentFiles(i + 1) = sFileName
            Exit For
          Else
            If i + 1 = 19 Then
              gsRecentFiles(i + 1) = sFileName
              Exit For
            End If
          End If
        End If
      Next i
    End If

    Try
      ' Opened only after the array is updated; the Finally block closes it even when the update
      ' fails.
      cmd.Connection = Conn
      Conn.Open()

      ' One UPDATE sets all 20 columns at once and touches only the row with ID 0; if that row
      ' does not exist no row changes and no error is raised.
      strSQL = "UPDATE PDSRecentFiles SET Recent1 = @Recent1, Recent2 = @Recent2, Recent3 = @Recent3" & _
                   ", Recent4 = @Recent4, Recent5 = @Recent5, Recent6 = @Recent6" & _
                   ", Recent7 = @Recent7, Recent8 = @Recent8, Recent9 = @Recent9" & _
                   ", Recent10 = @Recent10, Recent11 = @Recent11, Recent12 = @Recent12" & _
                   ", Recent13 = @Recent13, Recent14 = @Recent14, Recent15 = @Recent15" & _
                   ", Recent16 = @Recent16, Recent17 = @Recent17, Recent18 = @Recent18" & _
                   ", Recent19 = @Recent19, Recent20 = @Recent20 WHERE ID = 0"

      cmd.CommandText = strSQL
      For i = 0 To 19
        ' Parameter names @Recent1 to @Recent20 match slot i + 1, and If() turns a Nothing slot
        ' into an empty string so every parameter has a value.
        cmd.Parameters.AddWithValue("@Recent" & CStr(i + 1), If(gsRecentFiles(i), String.Empty))
      Next
      cmd.ExecuteNonQuery()

    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    Finally
      Conn.Close()

    End Try

  End Sub

  ''' <summary>
  ''' Loads the saved recent-file names from PDSRecentFiles into gsRecentFiles, the reverse of
  ''' WriteRecentFiles.
  ''' </summary>
  Friend Sub GetRecentFiles()

    Dim Conn As New SqlCeConnection(gsStylesData)
    Dim strSQL As String
    Dim dtRecentFiles As New DataTable

    Try
      strSQL = "SELECT * FROM PDSRecentFiles"
      ' Fill opens and closes the connection itself when it is closed, which is why Conn is never
      ' opened here.
      Dim dadFiles As New SqlCeDataAdapter(strSQL, Conn)
      dadFiles.Fill(dtRecentFiles)

      Dim drNames As DataRow
      ' An empty table leaves gsRecentFiles untouched; otherwise only the first row returned is
      ' read, whatever its ID.
      If dtRecentFiles.Rows.Count = 0 Then
      Else
        drNames = dtRecentFiles.Rows(0)
        For i = 0 To 19
          ' A NULL column leaves its slot holding whatever it had before, so this load overwrites
          ' slots but never blanks them.
          If DBNull.Value.Equals(drNames("Recent" & CStr(i + 1))) = False Then
            gsRecentFiles(i) = CStr(drNames("Recent" & CStr(i + 1)))
          End If
        Next
      End If

    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    Finally
      dtRecentFiles.Dispose()
    End Try

  End Sub

  ''' <summary>
  ''' Blanks every recent entry whose file no longer exists on disk and saves all 20 slots with the
  ''' same UPDATE as WriteRecentFiles. Slots are blanked in place, not compacted, so gaps stay where
  ''' the missing files were.
  ''' </summary>
  Friend Sub ClearRecentFiles()

    Dim Conn As New SqlCeConnection(gsStylesData)
    Dim cmd As New SqlCeCommand
    Dim strSQL As String
    Dim sItem As String

    Try
      For i = 0 To 19
        sItem = gsRecentFiles(i)
        ' File.Exists returns False for an empty or Nothing path, so empty slots are simply set to
        ' String.Empty again.
        If File.Exists(sItem) <> True Then
          gsRecentFiles(i) = String.Empty
        End If
      Next

      cmd.Connection = Conn
      Conn.Open()

      strSQL = "UPDATE PDSRecentFiles SET Recent1 = @Recent1, Recent2 = @Recent2, Recent3 = @Recent3" & _
                    ", Recent4 = @Recent4, Recent5 = @Recent5, Recent6 = @Recent6" & _
                    ", Recent7 = @Recent7, Recent8 = @Recent8, Recent9 = @Recent9" & _
                    ", Recent10 = @Recent10, Recent11 = @Recent11, Recent12 = @Recent12" & _
                    ", Recent13 = @Recent13, Recent14 = @Recent14, Recent15 = @Recent15" & _
                    ", Recent16 = @Recent16, Recent17 = @Recent17, Recent18 = @Recent18" & _
                    ", Recent19 = @Recent19, Recent20 = @Recent20 WHERE ID = 0"

      cmd.CommandText = strSQL
      For i = 0 To 19
        ' Same mapping as WriteRecentFiles: slot i goes to @Recent(i + 1), with Nothing sent as an
        ' empty string.
        cmd.Parameters.AddWithValue("@Recent" & CStr(i + 1), If(gsRecentFiles(i), String.Empty))
      Next
      cmd.ExecuteNonQuery()

    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    Finally
      Conn.Close()

    End Try

  End Sub

    ''' <summary>
    ''' Asks for a file name and format through frmPatterns.SD1, cleans the name, records the chosen
    ''' format in udtGlobal.FileExt and passes name and folder to SaveCADFile. A cancelled dialog
    ''' leaves every setting and gbDrawingHasChanged untouched.
    ''' </summary>
    Friend Sub SaveFileAs()
        Try

            Dim sShortFileName As String
            Dim sFullPath As String

            ' The starting filter follows the tool that asked for the save: KEY_NEW_CUSTOM_STYLE
            ' preselects the second entry of the filter string below (dxf), KEY_NEW_LIBRARY_STYLE
            ' the third (png), and anything else the first (pat).
            Select Case glCurrUserTool
                Case gFunctionValue.KEY_NEW_CUSTOM_STYLE
                    frmPatterns.SD1.FilterIndex = 2
                Case gFunctionValue.KEY_NEW_LIBRARY_STYLE
                    frmPatterns.SD1.FilterIndex = 3
                Case Else
                    frmPatterns.SD1.FilterIndex = 1
            End Select

            ' Clearing FileName first makes an empty name after ShowDialog mean the dialog was
            ' cancelled, which the length test below depends on.
            frmPatterns.SD1.FileName = String.Empty
            frmPatterns.SD1.InitialDirectory = udtFilePaths.LastCADSavePath
            frmPatterns.SD1.Title = "Save As"
            frmPatterns.SD1.Filter = "Cameo File (*.pat)|*.pat|Vector File (*.dxf)|*.dxf|Raster File (*.png)|*.png"
            frmPatterns.SD1.OverwritePrompt = True
            frmPatterns.SD1.ShowDialog()

            ' A cancel returns without saving, so a caller such as ExitProgram sees the changed
            ' flag still set.
            If Len(frmPatterns.SD1.FileName) = 0 Then
                Exit Sub
            Else

                ' Splits the chosen path into name and folder: for C:\P\my file.pat the name is my
                ' file.pat, 11 characters, so the folder is the first 16 - 11 = 5 characters,
                ' C:\P\, keeping the trailing backslash SaveCADFile needs when it joins folder and
                ' name.
                sShortFileName = New System.IO.DirectoryInfo(frmPatterns.SD1.FileName).Name 'Works
                sFullPath = Left(frmPatterns.SD1.FileName, Len(frmPatterns.SD1.FileName) - Len(New System.IO.DirectoryInfo(frmPatterns.SD1.FileName).Name))  'Works

                ' The name from the split is replaced: the stem of the chosen file goes through
                ' ReplaceSpace and ReplaceApostrophe with an underscore, and the extension is
                ' added afterwards from the filter index.
                sShortFileName = GetFileNameWithoutExtension(frmPatterns.SD1.FileName)
                sShortFileName = ReplaceSpace(sShortFileName, "_")
                sShortFileName = ReplaceApostrophe(sShortFileName, "_")

                ' The extension comes from the filter the user ended on, not from anything typed;
                ' FileExt is stored without a dot because SaveCADFile matches the bare text.
                If frmPatterns.SD1.FilterIndex = 1 Then
                    sShortFileName = sShortFileName & ".pat"
                    udtGlobal.FileExt = "pat"
                ElseIf frmPatterns.SD1.FilterIndex = 2 Then
                    sShortFileName = sShortFileName & ".dxf"
                    udtGlobal.FileExt = "dxf"
                ElseIf frmPatterns.SD1.FilterIndex = 3 Then
                    sShortFileName = sShortFileName & ".png"
                    udtGlobal.FileExt = "png"
                ElseIf frmPatterns.SD1.FilterIndex = 4 Then
                    sShortFileName = sShortFileName & ".tdr"
                    udtGlobal.FileExt = "tdr"
                Else
                    sShortFileName = sShortFileName & ".pat"
                    udtGlobal.FileExt = "pat"
                End If

                ' SaveCADFile reads udtGlobal.FileExt, so it has to be set before this call.
                SaveCADFile(sShortFileName, sFullPath)

            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the drawing to sPathName &amp; sFileName in the format named by udtGlobal.FileExt
    ''' and, if the write succeeds, makes that folder and name the current drawing. sPathName must
    ''' end with a separator, since the two are joined directly.
    ''' </summary>
    Friend Sub SaveCADFile(ByVal sFileName As String, ByVal sPathName As String)

        ' Passed by the bitmap branch to SaveBitmap, both starting at 0.
        Dim plX As Long = 0
        Dim plY As Long = 0

        Try
            ' DoEvents lets pending window messages be handled before the clean-up and save begin.
            Application.DoEvents()
            ' Invalid objects and empty symbol definitions are deleted from the drawing itself
            ' before any format is written.
            DeleteInvalidObjects()
            DeleteEmptySymbolDefinitions()

            ' When a construction point is on, it and the handle point are switched off and
            ' redrawn for the save, then switched back on below whatever the save returned.
            Dim bHasConsPt As Boolean = gActiveCAD.GetConstructionPoint() 'Added for V4.6 2/2/16
            If bHasConsPt = True Then
                gActiveCAD.SetConstructionPoint(False) 'Added for V4.6 2/2/16
                gActiveCAD.SetHandlePoint(False) 'Added for V4.6 2/2/16
                gActiveCAD.RedrawTool() 'Added for V4.6 2/2/16
            End If

            Dim bFileSaved As Boolean

            ' jpg, png and bmp go to SaveBitmap, dxf to SaveDXF, and any other value, including
            ' pat, to SaveLAS; each branch resets the undo level and deletes temporary files
            ' whatever result the save returns.
            Select Case udtGlobal.FileExt
                Case "jpg", "png", "bmp"
                    bFileSaved = gActiveCAD.SaveBitmap(sPathName & sFileName, plX, plY)
                    giUndoLevel = 0
                    KillTempFiles()
                Case "dxf"
                    bFileSaved = gActiveCAD.SaveDXF(sPathName & sFileName)
                    giUndoLevel = 0
                    KillTempFiles()
                Case Else
                    bFileSaved = gActiveCAD.SaveLAS(sPathName & sFileName)
                    giUndoLevel = 0
                    KillTempFiles()
                    ' Only a native save that succeeded clears the changed flag.
                    If bFileSaved Then gbDrawingHasChanged = False
            End Select

            ' Success records the folder as both the last save folder and the current folder, and
            ' the file name as gsDrawingName, which OpenDrawing and ExitProgram reuse for in-place
            ' saves; a failed save changes none of these.
            If bFileSaved = True Then
                udtFilePaths.LastCADSavePath = sPathName
                udtFilePaths.CurrPath = sPathName
                gsDrawingName = sFileName
                frmPatterns.sbDrawingName.Caption = "Drawing Name: " & sFileName
            End If

            If bHasConsPt = True Then
                gActiveCAD.SetConstructionPoint(True) 'Added for V4.6 2/2/16
                gActiveCAD.SetHandlePoint(True) 'Added for V4.6 2/2/16
                gActiveCAD.RedrawTool() 'Added for V4.6 2/2/16
            End If


            ' A save started from the recent-files command continues to the open dialog.
            If glCurrUserTool = gFunctionValue.KEY_RECENT_FILES Then frmOpen.ShowDialog()

            ' Called after every save attempt, successful or not.
            Settings.UpdateSettings()

            ' The tool and command label are cleared whatever the outcome of the save.
            glCurrUserTool = gFunctionValue.KEY_NULL
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

  ''' <summary>
  ''' Turns the open drawing into a cut file and writes it as DXF under
  ''' gsSystemPath\Patterns\CutFiles. Each named layer that holds data is handled in a fixed order:
  ''' if the layer is hidden its objects are erased, if it is shown its objects are moved to one of
  ''' two line-type layers and recoloured. The changes stay in the open drawing after the DXF is
  ''' written, and the undo level is reset to 0.
  ''' </summary>
  Friend Sub CutDrawing()

    Dim sCutFileName As String
    Dim sCutFilePath As String
    Dim bFlag As Boolean
    Dim sMsg As String
    Dim lIndex As Long = -1

    Try
      ' ltLogoT (101) and ltKeepT (102) are the layers objects are moved to; lLColorLogoLines (13)
      ' and lLColorKeepLines (0) are the colours they are given.
      Dim ltLogoT As Integer = 101  'Layer Line Types
      Dim ltKeepT As Integer = 102

      Dim lLColorLogoLines As Long = 13
      Dim lLColorKeepLines As Long = 0

      ' Every layer block below repeats this pattern: check for data, then branch on whether the
      ' layer is displayed. Layers without data are skipped entirely.
      bFlag = gActiveCAD.GetLayerHasData(Header.layout1) 'Comments
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.layout1)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.layout1) 'Turn off the layer items are on first
          ' The filter is cleared and everything deselected before the layer filter is set, so
          ' SelectAll picks only this layer's objects and nothing left from an earlier step.
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          ' Only the layer argument is given a value; the other filter arguments are -1. The
          ' filter is switched on only if setting it returned True.
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.layout1, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          ' Erasing runs only when the filtered SelectAll found something, so a hidden layer's
          ' objects are removed from the drawing before the export.
          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          ' The filter is cleared after each layer so the next block, and later the user, start
          ' without it.
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.layout1) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.layout1, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()
          Dim lCount As Long = gActiveCAD.GetSelectionCount

          If gActiveCAD.IsAnythingSelected Then
            ' FirstSelected and NextSelected step lIndex through the selection and return False at
            ' its end; each shown layout1 object goes to ltLogoT with lLColorKeepLines.
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      ' The grid is handled the same way: erased when hidden, moved to ltLogoT with
      ' lLColorKeepLines when shown.
      bFlag = gActiveCAD.GetLayerHasData(Header.grid) 'Comments
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.grid)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.grid) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.grid, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.grid) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.grid, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      ' This block and each following one up to and including Header.line follow the same rule as
      ' the grid: hidden objects erased, shown objects moved to ltLogoT with lLColorKeepLines.
      bFlag = gActiveCAD.GetLayerHasData(Header.reference) 'Markings
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.reference)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.reference) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.reference, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.reference) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.reference, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.image) 'Images
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.image)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.image) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.image, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.image) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.image, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.layout) 'Layout items
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.layout)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.layout) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.layout, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.layout) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.layout, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.handleline)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.handleline)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.handleline) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.handleline, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.handleline) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.handleline, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.bounding)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.bounding)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.bounding) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.bounding, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.bounding) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.bounding, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.linehi)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.linehi)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.linehi) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.linehi, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.linehi) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.linehi, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.linelo)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.linelo)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.linelo) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.linelo, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.linelo) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.linelo, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.ends)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.ends)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.ends) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.ends, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.ends) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.ends, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.attach)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.attach)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.attach) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.attach, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.attach) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.attach, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.vector)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.vector)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.vector) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.vector, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.vector) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.vector, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.scale)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.scale)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.scale) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.scale, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.scale) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.scale, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fills the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.line1)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.line1)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.line1) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.line1, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.line1) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.line1, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.notch)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.notch)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.notch) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.notch, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.notch) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.notch, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.line)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.line)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.line) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.line, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.line) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.line, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorKeepLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      ' From the Text layer on, shown objects go to ltKeepT with lLColorLogoLines instead, and the
      ' same holds for the text1, width, Shrinkage, style and escape blocks.
      bFlag = gActiveCAD.GetLayerHasData(Header.Text)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.Text)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.Text) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.Text, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.Text) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.Text, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              ' ltKeepT and lLColorLogoLines place text objects on a different layer and colour
              ' from the line layers above, which all went to ltLogoT.
              bFlag = gActiveCAD.SetLayer(lIndex, ltKeepT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorLogoLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.text1)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.text1)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.text1) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.text1, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.text1) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.text1, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltKeepT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorLogoLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.width)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.width)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.width) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.width, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.width) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.width, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltKeepT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorLogoLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.Shrinkage)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.Shrinkage)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.Shrinkage) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.Shrinkage, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.Shrinkage) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.Shrinkage, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltKeepT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorLogoLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.style)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.style)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.style) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.style, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.style) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.style, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltKeepT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorLogoLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      bFlag = gActiveCAD.GetLayerHasData(Header.escape)
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.escape)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.escape) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.escape, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.escape) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.escape, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltKeepT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorLogoLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      ' The construction layer mixes the two: its shown objects go to ltLogoT but take
      ' lLColorLogoLines.
      bFlag = gActiveCAD.GetLayerHasData(Header.construction) 'Construction point
      If bFlag Then
        bFlag = gActiveCAD.GetLayerDisplay(Header.construction)
        If bFlag = False Then
          bFlag = gActiveCAD.SetLayer(-1, Header.construction) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.construction, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.EraseTool()
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        Else
          bFlag = gActiveCAD.SetLayer(-1, Header.construction) 'Turn off the layer items are on first
          bFlag = gActiveCAD.ClearSelectionFilter()
          bFlag = gActiveCAD.DeSelectAll
          bFlag = gActiveCAD.SetSelectionFilter(-1, Header.construction, -1, -1, -1)
          If bFlag = True Then
            bFlag = gActiveCAD.SetSelectionFilterActive(True)
          End If
          bFlag = gActiveCAD.SelectAll()

          If gActiveCAD.IsAnythingSelected Then
            bFlag = gActiveCAD.FirstSelected(lIndex)  'This fields the variable
            Do While bFlag = True   'Let's make the next selected CAD object the current one.
              bFlag = gActiveCAD.SetLayer(lIndex, ltLogoT)
              bFlag = gActiveCAD.SetColor(lIndex, lLColorLogoLines)
              bFlag = gActiveCAD.NextSelected(lIndex)
            Loop
          End If

          bFlag = gActiveCAD.DeSelectAll()
          bFlag = gActiveCAD.ClearSelectionFilter()
        End If
      End If

      ' Once every layer is done, the selection is dropped and the view redrawn before the export.
      bFlag = gActiveCAD.DeSelectAll()
      bFlag = gActiveCAD.RedrawTool()

      ' The path is gsSystemPath\Patterns\CutFiles\ plus the stem of gsDrawingName plus .dxf, and
      ' the same text is shown in the confirmation message.
      sCutFilePath = gsSystemPath & "\Patterns\CutFiles\"
      sCutFileName = GetFileNameWithoutExtension(gsDrawingName)
      bFlag = gActiveCAD.SaveDXF(sCutFilePath & sCutFileName & ".dxf")

      sMsg = "A DXF cut file has been saved to " & sCutFilePath & sCutFileName & ".dxf" & vbCrLf
      TimedDialog(sMsg, 3000)

      glCurrUserTool = gFunctionValue.KEY_NULL
      ' The undo level is reset to 0 after the layer changes above, as the save methods do after
      ' writing a file.
      giUndoLevel = 0
      lblCmd.Text = String.Empty

    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Prints an existing file, sPrintFileName, in reprint mode, without saving the current drawing
  ''' first. Printing happens only in retail mode, while temporary files are deleted in either mode.
  ''' </summary>
  Friend Sub RePrintStyle(ByVal sPrintFileName As String)

    Try

      ' The scale is set to 0 in udtPrint itself, so it stays 0 until something else sets it, and
      ' PrintDrawing reads the same field.
      udtPrint.PrintScale = 0

      If gbRetailMode = True Then
        If udtPrint.PrintMarks = False Then
          sMsg = "Registration marks and page numbering are turned off.  Turn registration marks and page numbering on before printing?"
          iResponse = CustomBox(sMsg, aType:=MsgType.YES_NO)
          Select Case iResponse
            Case MsgResponse.yes
              udtPrint.PrintMarks = True
            Case Else
          End Select
        End If

          ' Same settings as PrintDrawing except that no help file is set and SetReprint(True) is
          ' called just before PrintFile.
          gActiveCAD.SetRestorePrintFolder(gsReprintPath)
          gActiveCAD.SetPrintScale(udtPrint.PrintScale)
          gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
          gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
          gActiveCAD.SetPrintSetup(True)
          gActiveCAD.EnablePrintScale(True)
          gActiveCAD.EnableTileSelect(True)
          gActiveCAD.EnablePieceSelect(True)
          If udtPrint.PrintMarks = True Then
            gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
          Else
            gActiveCAD.SetPrintReferenceMarkStyle(-1)
          End If

          gActiveCAD.SetReprint(True)
          gActiveCAD.PrintFile(sPrintFileName)
      End If

      ' Runs whether or not retail mode allowed the print.
      KillTempFiles()

    Catch ex As Exception
      Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strProcName, ex)
    End Try

  End Sub

End Module
