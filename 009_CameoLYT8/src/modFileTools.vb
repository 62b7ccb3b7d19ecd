Imports CameoLYT8.modGlobals

Module modFileTools
    Private sMsg As String
    Private iResponse As Integer

    ''' <summary>
    ''' Saves the layout file, a PNG preview and the database records, then marks the layout saved
    ''' and clears undo. Any exception is passed to GeneralError, so the steps after the failing one
    ''' are skipped.
    ''' </summary>
    Friend Sub SaveLayout()
        'PURPOSE: Save drawing with LAS extension
        Dim sPath As String = ""
        Dim sFileName As String = ""
        Dim lPicWidth, lPicHeight As Long

        Try
            ' gbRetailMode defaults to False, so this stays blocked until something sets it True.
            If Not gbRetailMode Then 'using evaluation version
                sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            'give a default style for contents
            'even though this may be a notes style
            udtStyle.StyleNum = udtLayout.StylesList(0)
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            'set the current pattern type to draft
            udtGlobal.PatternType = 6 'draft pattern
            ' PatternType is set first, and gsFilePath is read straight after this call.
            GetPatternFilePath()

            'save lay in the pattern folder
            sFileName = gsFilePath & udtLayout.Name & gsFileExt
            Dim blnTest As Boolean = gActiveCAD.SaveLAS(sFileName)
            If Not blnTest Then
                sMsg = "Layout " & udtLayout.Name & " could not be saved."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            'pic view
            GetReportsFilePath("Layout", sPath, sFileName)
            ' sFileName is passed to GetReportsFilePath and then extended, so the name is appended
            ' to whatever that call leaves in it. For a layout named "Skirt", "Skirt_Layout.png"
            ' is appended.
            sFileName = sFileName & udtLayout.Name & "_Layout.png"
            gActiveCAD.SaveBitmap(sFileName, lPicWidth, lPicHeight)

            'save to database
            udtLayout.LayoutSaved = True

            'update layout record
            If CheckForLayoutRecord() Then
                UpdateLayoutRecord()
            Else
                SaveLayoutRecord()
            End If

            'update styles with this layout
            For iStyle As Integer = 0 To udtLayout.StyleCount - 1
                udtStyle.StyleNum = udtLayout.StylesList(iStyle)
                udtStyle.LayoutSaved = True
                UpdateStyleLayoutSaved()
            Next

            KillTempFiles()

            gbLayoutSaved = True

            'just saved so user tool
            'editing tool
            glCurrUserTool = 0

            'reset undo() level
            'cannot undo() a saved layout
            giUndoLevel = 0

            'tell the user we're saved
            sMsg = "Layout " & udtLayout.Name & " has been saved."
            TimedDialog(sMsg, 2000)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike SaveLayout this has no Try block, so exceptions reach the caller. The file name is
    ''' the layout name with ".dxf" appended to gsFilePath.
    ''' </summary>
    Friend Sub SaveAsDXF()
        'PURPOSE: Save drawing to DXF
        If Not gbRetailMode Then 'using evaluation version
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        gActiveCAD.PurgeErased()
        gActiveCAD.UnloadUnusedSymbolDefinitions()
        'set the current pattern type to draft
        udtGlobal.PatternType = 6 'draft pattern
        GetPatternFilePath()

        'save dxf in the pattern folder
        Dim sFileName As String = gsFilePath & udtLayout.Name & ".dxf"
        Dim blnTest As Boolean = gActiveCAD.SaveDXF(sFileName)

        KillTempFiles()

        'just saved so user tool
        'editing tool
        glCurrUserTool = 0

        'reset undo level
        'cannot undo a saved layout
        giUndoLevel = 0

        gbLayoutSaved = True

        'tell the user we're saved
        sMsg = "Layout " & udtLayout.Name & " has been saved to the DXF format in the Styles\Layouts folder."
        TimedDialog(sMsg, 2000)
    End Sub

    ''' <summary>
    ''' Prints through a temporary contents file. It is saved under gsSystemPath\Contents, so a
    ''' layout "Skirt" gives Contents\Skirt.lyt, and it is deleted after PrintFile returns.
    ''' </summary>
    Friend Sub PrintCurrentDrawing()
        'PURPOSE: Print the current
        'drawing
        Dim sContentsFile As String = ""

        If Not gbRetailMode Then 'using evaluation version
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        Try
            GeneratePrintScreenHelpHTML()
            'check values
            If udtPrint.PrintMarks = False Then
                sMsg = "Registration marks and page numbering are turned off.  Turn registration marks and page numbering on before printing?"
                iResponse = CustomBox(sMsg, 2)
                ' As in ExitProgram, a reply of 2 is taken as yes. Any other reply prints with the
                ' marks off.
                If iResponse = 2 Then
                    udtPrint.PrintMarks = True
                End If
            End If

            'test for empty drawing...
            'don't need to print an empty drawing
            If Not gActiveCAD.IsDrawingEmpty Then
                ' This keeps the on-screen stripe/plaid flag matching the layer 41 setting below.
                gbShowStripePlaid = udtPrintInfo.StripePlaid
                If Not udtLayout.LayoutEditFlag Then
                    'always clear existing yardage text
                    CurrentLength()
                    EraseLayoutText()
                End If


                If udtPrintInfo.PrintData Then
                    'update quick layout table
                    GetSymbolCount()
                    AddLayoutText()
                Else
                    EraseLayoutText()

                    If udtPrintInfo.Notes And udtLayout.Notes <> "" Then
                        PrintLayoutNotes(0)
                    End If

                End If

                gActiveCAD.SetLayerDisplay(46, udtPrintInfo.Rectangle) 'printing rectangle
                gActiveCAD.SetLayerDisplay(19, udtPrintInfo.PrintData) 'printing pieces
                gActiveCAD.SetLayerDisplay(20, udtPrintInfo.Foldline)
                gActiveCAD.SetLayerDisplay(41, udtPrintInfo.StripePlaid)

                gActiveCAD.ZoomAllTool()

                sContentsFile = gsSystemPath & "\Contents\" & udtLayout.Name & ".lyt"
                Dim blnTest As Boolean = gActiveCAD.SaveLAS(sContentsFile)
                ' Print the layout so the print finishes before the contents file is deleted
                udtPrint.PrintScale = 0
                If blnTest Then
                    gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                    gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                    gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                    gActiveCAD.SetPrintHelpFile(gsPrintHelpHTML)
                    gActiveCAD.SetRestorePrintFolder(gsReprintsPath)
                    gActiveCAD.SetPrintSetup(True)
                    gActiveCAD.EnablePrintScale(True)
                    gActiveCAD.EnableTileSelect(True)
                    gActiveCAD.EnablePieceSelect(True)
                    If udtPrint.PrintMarks Then
                        gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        ' -1 is passed in place of a mark style when PrintMarks is off.
                        gActiveCAD.SetPrintReferenceMarkStyle(-1)
                    End If
                    gActiveCAD.PrintFile(sContentsFile)
                End If
            End If
            ' If SaveLAS did not create the file, Kill throws here and the error goes to
            ' GeneralError, leaving glCurrUserTool unchanged.
            If sContentsFile <> "" Then Kill(sContentsFile)
            glCurrUserTool = 0
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same print setup as PrintCurrentDrawing, except there is no help file.
    ''' sPrintFileName is printed as given and is never deleted. In evaluation mode it returns
    ''' without a message.
    ''' </summary>
    Friend Sub RePrintStyle(sPrintFileName As String)
        'PURPOSE: Print selected style
        Try
            udtPrint.PrintScale = 0
            If gbRetailMode Then
                gActiveCAD.SetRestorePrintFolder(gsReprintsPath)
                gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                gActiveCAD.SetPrintSetup(True)
                gActiveCAD.EnablePrintScale(True)
                gActiveCAD.EnableTileSelect(True)
                gActiveCAD.EnablePieceSelect(True)
                If udtPrint.PrintMarks Then
                    gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                Else
                    gActiveCAD.SetPrintReferenceMarkStyle(-1)
                End If
                gActiveCAD.SetReprint(True) 'REAL callback for reprint.. FF dialog is not called
                gActiveCAD.PrintFile(sPrintFileName)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub



    ''' <summary>
    ''' Every path that closes the layout disposes frmYardage and then shows frmWelcome through
    ''' ShowForm.
    ''' </summary>
    Friend Sub ExitProgram()
        'PURPOSE: Exit layout program and
        'return to main program
        Try

            ' Evaluation mode closes without offering to save.
            If Not gbRetailMode Then 'using evaluation version
                frmYardage.Dispose()
                gsFormFlag = "frmWelcome"
                ShowForm()
                Exit Sub
            End If

            'header or no changes need to save
            'ready to close layout
            If gActiveCAD.IsDrawingEmpty() Or gbDrawingHasChanged = False Then
                frmYardage.Dispose()
                gsFormFlag = "frmWelcome"
                ShowForm()
                Exit Sub
            End If

            'check to save
            sMsg = "Save drawing before closing"
            ' CustomBox style 3 returns 2 for yes and 1 for no. Any other value is treated as
            ' cancel.
            iResponse = CustomBox(sMsg, 3)
            If iResponse = 2 Then 'yes
                'layout has changed save 
                gActiveCAD.PurgeErased()
                gActiveCAD.UnloadUnusedSymbolDefinitions()

                ' An unnamed drawing goes through SaveLayout. glCurrUserTool is set to 2088 just
                ' before the call, and SaveLayout sets it back to 0 only when it reaches the end.
                Dim blnSaved As Boolean
                If gsDrawingName = "Drawing 1" Or gsDrawingName = Nothing Or gsDrawingName = String.Empty Then
                    glCurrUserTool = 2088
                    SaveLayout()
                    blnSaved = (glCurrUserTool = 0)
                Else
                    Dim blnTest As Boolean = gActiveCAD.SaveLAS(udtFilePaths.CurrPath & gsDrawingName)
                    If blnTest Then
                        gbDrawingHasChanged = False
                    Else
                        sMsg = "Drawing " & gsDrawingName & " could not be saved."
                        CustomBox(sMsg, 1)
                    End If
                    blnSaved = blnTest
                End If

                If Not blnSaved Then
                    'not saved then show layout window
                    gbCancelExit = True
                    gbProgramClosing = False
                    glCurrUserTool = 0
                    Exit Sub
                End If

                ' The form is closed only when the save above succeeded.
                frmYardage.Dispose()
                gsFormFlag = "frmWelcome"
                ShowForm()
            ElseIf iResponse = 1 Then
                'not saving
                gbDrawingHasChanged = False
                frmYardage.Dispose()
                gsFormFlag = "frmWelcome"
                ShowForm()
            Else
                'no response then show layout window
                gbCancelExit = True
                gbProgramClosing = False
                glCurrUserTool = 0
            End If


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors are reported without a dialog while exiting.
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True as soon as one valid entity of kind 14 is found. It returns False when none is
    ''' found or when an error occurs. It also clears the current selection.
    ''' </summary>
    Friend Function CheckBlocks() As Boolean
        'PURPOSE: check for blocks in the
        'current drawing
        Dim lEHandle As Long = -1
        Dim lEType As Long
        Dim bSuccess As Boolean

        Try

            gActiveCAD.DeSelectAll()

            bSuccess = gActiveCAD.First(lEHandle)

            Do While bSuccess
                lEType = gActiveCAD.GetKind(lEHandle)
                If gActiveCAD.IsValid(lEHandle) Then
                    If lEType = 14 Then
                        CheckBlocks = True
                        Exit Do
                    End If
                End If

                bSuccess = gActiveCAD.Next(lEHandle)
            Loop

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Groups the current selection under a freshly generated unique symbol name. Whatever happens,
    ''' it ends with the selection cleared, the command aborted and tool 0 active.
    ''' </summary>
    Friend Sub CreateLayoutBlocks()
        'PURPOSE: Group layout pieces into blocks
        Dim bSuccess As Boolean
        Dim sBlockName As String

        Try
            sBlockName = gActiveCAD.GetNewUniqueSymbolName
            'grouping the selected objects into a single block
            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.SetLayer(-1, 0)
                'replaced symbol create with grouping
                bSuccess = gActiveCAD.SymbolCreateAutoRefPoint(sBlockName)

                If Not bSuccess Then
                    Dim sMsg As String = "Objects were not grouped.  Please try again."
                    CustomBox(sMsg, 1)
                    'reset the user tool to the editing tool
                    glCurrUserTool = 0
                Else
                    'only redraw if successful
                    gActiveCAD.RedrawTool()
                End If
            End If

            gActiveCAD.DeSelectAll() 'de-selective all
            gActiveCAD.ClearCommand()

            gActiveCAD.AbortTool()
            glCurrUserTool = 0 'turn the user tool back to the skirt editing tool
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
