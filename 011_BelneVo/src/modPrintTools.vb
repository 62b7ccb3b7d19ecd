''' <summary>
''' Holds print-time actions on the drawing engine. RePrintStyle copies settings from udtPrint into
''' gActiveCAD and prints a saved file, but only in retail mode, and afterwards calls KillTempFiles.
''' The flip and rotate routines walk the current selection of gActiveCAD and change only entities
''' whose kind is 14. CreateLayoutBlocksForPrint works on frmPrint.CAD1 instead, turning its
''' selection into a symbol named from the counter k, which persists between calls. sMsg and
''' iResponse are shared by the routines for message text and replies, and each routine sends
''' exceptions to GeneralError.
''' </summary>
Module modPrintTools

    Private iResponse As Integer
    Private sMsg As String = ""

    Friend Sub RePrintStyle(ByVal sPrintFileName As String)

        Try

            ' The scale is reset on every call before any check, so it is 0 afterwards even when
            ' retail mode is off.
            udtPrint.PrintScale = 0 '100%

            If gbRetailMode Then

                'Alert if marks are off:
                If udtPrint.PrintMarks = False Then
                    sMsg = "Registration marks and page numbering are turned off.  " & _
                        "Turn registration marks and page numbering on before printing?"
                    ' A reply of 2 switches marks on for this print and later ones, because the
                    ' field is changed in udtPrint itself.
                    iResponse = CustomBox(sMsg, 2)
                    If iResponse = 2 Then
                        udtPrint.PrintMarks = True
                    End If
                End If

                ' All print settings are pushed to the engine before SetReprint and PrintFile, so
                ' the print uses these values.
                gActiveCAD.SetRestorePrintFolder(gsReprintsPath)
                gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                gActiveCAD.SetPrintSetup(True)
                gActiveCAD.EnablePrintScale(True)
                gActiveCAD.EnableTileSelect(True)
                gActiveCAD.EnablePieceSelect(True)

                'This code will include the registration marks  
                If udtPrint.PrintMarks Then
                    gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                Else
                    gActiveCAD.SetPrintReferenceMarkStyle(-1)
                End If

                gActiveCAD.SetReprint(True)
                gActiveCAD.PrintFile(sPrintFileName)

            End If

            'Kills the temporary undo files
            KillTempFiles()

        Catch ex As Exception
            ' If any earlier step throws, control jumps here and KillTempFiles is skipped, so the
            ' undo files stay on disk.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub FlipHorizontalForPrint()

        Dim lKind As Long
        Dim EHandle As Long
        Dim dpScale As Point2d
        Dim blnReturn As Boolean
        EHandle = -1

        Try

            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to flip."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            'Flips all selected symbols
            blnReturn = gActiveCAD.First(EHandle)
            ' FirstSelected overwrites the handle set by First, and its result decides whether the
            ' loop runs at all.
            blnReturn = gActiveCAD.FirstSelected(EHandle)
            Do While blnReturn = True
                lKind = gActiveCAD.GetKind(EHandle)
                If lKind = 14 Then
                    ' The Y scale is read here and written back unchanged by SetSymbolScaleBP.
                    blnReturn = gActiveCAD.GetSymScale(EHandle, dpScale.X, dpScale.Y)
                    ' Only an exact -1 becomes 1; any other value, such as 1 or 2.5, becomes -1,
                    ' so repeated calls alternate a symbol between -1 and 1.
                    If dpScale.X = -1 Then
                        dpScale.X = 1
                    Else
                        dpScale.X = -1
                    End If
                    SetSymbolScaleBP(EHandle, dpScale)
                End If
                ' The loop ends when NextSelected returns False; the result of GetSymScale above
                ' is overwritten here before it is ever tested.
                blnReturn = gActiveCAD.NextSelected(EHandle)
            Loop
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub FlipVerticalForPrint()

        Dim lKind As Long
        Dim EHandle As Long
        Dim dpScale As Point2d
        Dim blnReturn As Boolean
        EHandle = -1

        Try

            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to flip."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            'Flips all selected symbols
            blnReturn = gActiveCAD.First(EHandle)
            blnReturn = gActiveCAD.FirstSelected(EHandle)
            Do While blnReturn = True
                lKind = gActiveCAD.GetKind(EHandle)
                If lKind = 14 Then
                    blnReturn = gActiveCAD.GetSymScale(EHandle, dpScale.X, dpScale.Y)
                    If dpScale.Y = -1 Then
                        dpScale.Y = 1
                    Else
                        dpScale.Y = -1
                    End If
                    SetSymbolScaleBP(EHandle, dpScale)
                End If
                blnReturn = gActiveCAD.NextSelected(EHandle)
            Loop
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub RotateSymbolsForPrint()

        Dim lKind As Long
        Dim EHandle As Long
        Dim dRotAngle As Double
        Dim blnReturn As Boolean
        EHandle = -1

        Try

            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to rotate."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            blnReturn = gActiveCAD.First(EHandle)
            blnReturn = gActiveCAD.FirstSelected(EHandle)

            Do While blnReturn = True
                lKind = gActiveCAD.GetKind(EHandle)
                If lKind = 14 Then
                    dRotAngle = gActiveCAD.GetSymAngle(EHandle)
                    ' Each call adds 45 degrees, converted to radians, to the current angle, so
                    ' eight calls add a full 360 degrees.
                    dRotAngle = dRotAngle + DEG2RAD(45)
                    blnReturn = gActiveCAD.SetSymAngle(EHandle, dRotAngle)
                End If

                blnReturn = gActiveCAD.NextSelected(EHandle)

            Loop
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Counter for generated symbol names, kept between calls so that each search starts from the
    ''' last number reached.
    ''' </summary>
    Dim k As Integer
    Friend Sub CreateLayoutBlocksForPrint()

        Dim blnExists As Boolean
        Dim blnReturn As Boolean
        Dim sName As String

        Try
            'This verifies we are not repetitive in the naming
            If k = Nothing Then
                k = 1
            End If

            sName = CStr(k)
            blnExists = frmPrint.CAD1.FoundSymbolName(sName)

            If blnExists Then
                ' Probes upward for the first unused number: with symbols "1" and "2" defined and
                ' k at 1, the loop tries 2, then 3, and leaves sName as "3".
                Do While blnExists = True
                    k = k + 1
                    sName = CStr(k)
                    blnExists = frmPrint.CAD1.FoundSymbolName(sName)
                    If Not blnExists Then
                        Exit Do
                    End If
                Loop
            End If

            'Creates a PACKAGE automatically
            If frmPrint.CAD1.IsAnythingSelected = True Then
                blnReturn = frmPrint.CAD1.SymbolCreateAutoRefPoint(sName)
                frmPrint.CAD1.SetDoNotExplodeDef(sName, False)

                If Not blnReturn Then
                    sMsg = "Pattern piece was not grouped.  Please try again."
                    CustomBox(sMsg, 1)
                    Exit Sub
                Else
                    frmPrint.CAD1.RedrawTool()
                    ' Moving past the name just used means the next call starts its search one
                    ' higher; when nothing is selected or grouping fails, k keeps the number that
                    ' was found.
                    k = k + 1
                End If

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    'Removes the temporary undo file used by ReprintStyle
    Friend Sub KillTempFiles()
        Try

            Dim iCount As Integer
            Dim sUndoPath As String

            sUndoPath = gsSystemPath & "\Contents\Undo\"

            ' Indices 0 through 25 cover 26 names, TempUndo0.las to TempUndo25.las.
            For iCount = 0 To 25

                ' Kill raises an error for a file that does not exist, so each name is checked
                ' first; an exception on one file ends the loop and leaves the later names in
                ' place.
                If System.IO.File.Exists(sUndoPath & "TempUndo" & CStr(iCount) & ".las") = True Then
                    Kill(sUndoPath & "TempUndo" & CStr(iCount) & ".las")
                End If

            Next iCount

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
