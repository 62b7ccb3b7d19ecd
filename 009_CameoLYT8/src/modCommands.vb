''' <summary>
''' Runs the tool held in glCurrUserTool against the CAD control gActiveCAD and helper modules, and
''' backs those tools with selection checks, entity-handle gathering and property readouts.
''' TrackUndo is the entry point: for most tools it saves the drawing to a numbered undo file,
''' advances giUndoLevel and records the tool, then calls ProcessCommands, which runs the tool's
''' case and redraws. TrackUndo writes giUndoLevel and the TempUndo files, and the LAY_RESET case
''' steps the level back and reloads the matching file. The remaining routines walk the selection
''' with FirstSelected/NextSelected to fill gTempEHandles, report lengths and pattern counts on
''' frmYardage, or total placed patterns and their area in udtLayout.
''' </summary>
Module modCommands
    ''' <summary>
    ''' Shared text for CustomBox prompts; each caller overwrites it just before showing it.
    ''' </summary>
    Private sMsg As String = ""
    Friend Sub TrackUndo()
        Try

            ' A tool code of zero means no tool is active, so no snapshot is taken and nothing is
            ' dispatched.
            If glCurrUserTool = 0 Then Exit Sub

            Select Case glCurrUserTool
                ' Tools in this list write no undo file; every other tool saves one before it
                ' runs. LAY_RESET is listed, so undoing does not first write a new snapshot at the
                ' level it is about to step back from.
                Case 2054, _
                LAY_DXFOUT, _
                2086, _
                LAY_PRINT, _
                LAY_SAVE, _
                2161, _
                LAY_RESET, _
                LAY_SELECTALL, _
                LAY_ZOOMALL, _
                LAY_ZOOMIN, _
                LAY_ZOOMOUT, _
                LAY_ZOOMWINDOW, _
                LAY_ZOOMPREVIOUS, _
                LAY_ZOOMSELECTED

                Case Else
                    ' The file name carries the level before it is advanced. At level 3 this
                    ' writes TempUndo3.las and the level becomes 4; a later reset drops back to 3
                    ' and reloads TempUndo3.las, the drawing as it was before that command.
                    Dim sSource As String = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                    gActiveCAD.SaveLAS(sSource)

                    ' Levels run from 0 to 25. At level 25 the snapshot is still written as
                    ' TempUndo25.las, but the level wraps to 0 and KillTempFiles is called, so the
                    ' undo history starts over.
                    If giUndoLevel < 25 Then
                        giUndoLevel += 1
                        ' glPrevUndoTool is indexed by the new level, so it needs slots up to 25.
                        glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    Else
                        If giUndoLevel = 25 Then
                            giUndoLevel = 0
                            KillTempFiles()
                        End If
                    End If

            End Select


            ' The tool is remembered before dispatch because ProcessCommands may reset
            ' glCurrUserTool to zero.
            glPrevUserTool = glCurrUserTool
            Select Case glCurrUserTool
                ' Code 2139 still gets an undo snapshot above. Here it is only cleared and never
                ' reaches ProcessCommands.
                Case 2139
                    glCurrUserTool = 0
                Case Else
                    Call ProcessCommands()
            End Select

        Catch exc As Exception
            ' Every handler in this module reports failures the same way: it passes the current
            ' method's name and the exception to GeneralError.
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, exc)
        End Try
    End Sub

    ''' <summary>
    ''' Some cases set glCurrUserTool back to zero after acting once, while others leave it set so
    ''' the tool stays active. Paths that reach the end of the Select get the final redraw. Early
    ''' Exit Sub paths, such as evaluation-mode refusals and mirror errors, skip it.
    ''' </summary>
    Friend Sub ProcessCommands()

        Try
            Dim bOK As Boolean
            Dim lNumSelected As Long

            ' Any pending command on the control is cleared before the new tool's case runs.
            gActiveCAD.ClearCommand()

            Select Case glCurrUserTool

                Case LAY_CHANGE
                    ModChange.ChangeSelected()

                Case LAY_AUTOPAN
                    gActiveCAD.AutoPanTool()

                Case LAY_DXFOUT
                    ' DXF export, save and print each refuse when gbRetailMode is False. They show
                    ' the same message and return before the final redraw.
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        Call CustomBox(sMsg, 1)
                        Exit Sub
                    End If
                    Call modFileTools.SaveAsDXF()

                Case LAY_SAVE
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        Call CustomBox(sMsg, 1)
                        Exit Sub
                    End If
                    Call modFileTools.SaveLayout()

                Case LAY_PRINT

                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        Call CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                    Call modFileTools.PrintCurrentDrawing()

                Case LAY_EXIT
                    Call modFileTools.ExitProgram()

                Case LAY_RESET
                    ' Only a positive level has an earlier snapshot to return to. At level 0
                    ' nothing is reloaded, but the unsaved flag and the tool reset below still
                    ' apply.
                    If giUndoLevel > 0 Then
                        giUndoLevel -= 1
                        ' The drawing is emptied, erased entities are purged and unused symbol
                        ' definitions are dropped before LoadLAS, so the snapshot loads into a
                        ' clean drawing.
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        Dim sSource As String = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                        If System.IO.File.Exists(sSource) Then
                            gActiveCAD.LoadLAS(sSource)
                            gActiveCAD.DeSelectAll()
                            gActiveCAD.ZoomPreviousTool()
                        End If
                    End If
                    ' Reset is one-shot. The layout is marked unsaved and the tool is cleared.
                    gbLayoutSaved = False
                    glCurrUserTool = 0

                Case LAY_SELECTALL
                    gActiveCAD.SelectAll()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0

                Case LAY_MATCHONOFF
                    Dim lSRGB As Long
                    Dim lRed, lGreen, lBlue As Long
                    ' The handle from FirstSelected replaces the one from First, so the colour
                    ' comes from the first selected entity. Its RGB becomes a selection filter,
                    ' SelectAll picks every entity that matches, and the filter is switched off
                    ' again so later selections are unfiltered.
                    lSRGB = -1
                    lRed = 0
                    lGreen = 0
                    lBlue = 0
                    bOK = gActiveCAD.First(lSRGB)
                    bOK = gActiveCAD.FirstSelected(lSRGB)

                    gActiveCAD.GetColorRGB(lSRGB, lRed, lGreen, lBlue)
                    bOK = gActiveCAD.SetSelectionFilterByRGB(-1, -1, lRed, lGreen, lBlue, -1, -1)
                    gActiveCAD.SetSelectionFilterActive(True)
                    bOK = gActiveCAD.SelectAll()
                    gActiveCAD.RedrawTool()
                    gActiveCAD.SetSelectionFilterActive(False)
                    glCurrUserTool = 0


                ' Select by size (LAY_SELPATTERN), by style and by client share the one dialog,
                ' which lists what the tool asks for.
                Case LAY_SELPATTERN, 1080, 1081
                    ' The dialog is modal, and glCurrUserTool is left set while it is open and
                    ' after it closes.
                    frmSizeSelect.ShowDialog()

                Case LAY_REVERSESELECTION
                    bOK = gActiveCAD.ReverseSelection()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0

                Case LAY_COPYPATTERN, LAY_COPYPATTERNONE
                    ' Copying needs udtConstraint.AllowCopy or gbOverride. With more than one
                    ' entity selected CopyPattern runs, otherwise CopyPatternOne runs. With
                    ' nothing selected, CheckForSelected returns False for LAY_COPYPATTERN without
                    ' a message, and the layout is still marked unsaved.
                    If udtConstraint.AllowCopy Or gbOverride Then
                        If CheckForSelected() Then
                            lNumSelected = gActiveCAD.GetSelectionCount()
                            If lNumSelected > 1 Then
                                Call CopyPattern()
                            Else
                                Call CopyPatternOne()
                            End If

                        End If
                        gbLayoutSaved = False
                    End If


                Case LAY_MIRRORPATTERN
                    If udtConstraint.AllowMirror Or gbOverride Then
                        If CheckForSelected() Then
                            lNumSelected = gActiveCAD.GetSelectionCount()

                            ' Mirroring accepts exactly one selected pattern. With more, the
                            ' selection is cleared and the sub exits with no redraw.
                            If lNumSelected > 1 Then
                                sMsg = "Please select only one pattern to mirror."
                                Call CustomBox(sMsg, 1)
                                gActiveCAD.DeSelectAll()
                                Exit Sub
                            Else
                                ' The mirror runs only when CheckForMirrorLine returns True.
                                ' Otherwise the user is told, the selection is cleared and the sub
                                ' exits.
                                If CheckForMirrorLine() Then
                                    Call MirrorPatterns()
                                    gbLayoutSaved = False
                                Else
                                    sMsg = "Selected pattern does not contain a mirror line."
                                    Call CustomBox(sMsg, 1)
                                    gActiveCAD.DeSelectAll()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If

                Case LAY_FLIPHORIZONTAL
                    ' Flips need a layout (gbLayoutSet) plus the matching constraint or
                    ' gbOverride. The unsaved flag is set even when nothing was selected.
                    If gbLayoutSet Then
                        If udtConstraint.AllowHFlip Or gbOverride Then
                            If CheckForSelected() Then
                                Call modLayoutTools.FlipHorizontal()
                            End If
                            gbLayoutSaved = False
                        End If
                    End If

                Case LAY_FLIPVERTICAL
                    If gbLayoutSet Then
                        If udtConstraint.AllowVFlip Or gbOverride Then
                            If CheckForSelected() Then
                                Call modLayoutTools.FlipVertical()
                            End If
                            gbLayoutSaved = False
                        End If
                    End If

                Case LAY_ROTATE
                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            ' Under gbOverride the rotation is always 45 degrees, whatever
                            ' RotateAngle says.
                            If gbOverride Then
                                Call modLayoutTools.RotatePattern(45.0)
                                gbLayoutSaved = False
                            Else
                                If udtConstraint.AllowRotate Then
                                    ' fourtyfive gives 45, ninety gives 90 and onefourty gives
                                    ' 180. Any other RotateAngle value falls back to 45.
                                    Select Case udtConstraint.RotateAngle
                                        Case fourtyfive
                                            Call modLayoutTools.RotatePattern(45.0)
                                        Case ninety
                                            Call modLayoutTools.RotatePattern(90.0)
                                        Case onefourty
                                            Call modLayoutTools.RotatePattern(180.0)
                                        Case Else
                                            Call modLayoutTools.RotatePattern(45.0)
                                    End Select
                                End If
                                ' This line sits outside the AllowRotate test, so the layout is
                                ' marked unsaved even when rotation is not allowed.
                                gbLayoutSaved = False
                            End If
                        End If
                    End If


                ' LAY_TILT and LAY_WALK run no action of their own and only get the final redraw.
                Case LAY_TILT

                Case LAY_WALK
                    ' do nothing now

                Case LAY_SCALESYMBOL
                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            Call modLayoutTools.ScaleSymbols()
                            gbLayoutSaved = False
                        End If
                    End If

                ' Tilt-down calls Tilt and tilt-up calls TiltMinus. Both need gbLayoutSet,
                ' AllowTilt or gbOverride, and a selection.
                Case LAY_TILTDOWN
                    If gbLayoutSet Then
                        If (udtConstraint.AllowTilt Or gbOverride) Then
                            If CheckForSelected() Then
                                Call Tilt()
                                gbLayoutSaved = False
                            End If
                        End If
                    End If

                Case LAY_TILTUP
                    If gbLayoutSet Then
                        If (udtConstraint.AllowTilt Or gbOverride) Then
                            If CheckForSelected() Then
                                Call TiltMinus()
                                gbLayoutSaved = False
                            End If
                        End If
                    End If

                ' LAY_NONE redraws and clears the tool, and it gets redrawn again at the end.
                Case LAY_NONE
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
            End Select
            ' Redraw after any case that did not exit early.
            gActiveCAD.RedrawTool()
        Catch exc As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, exc)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when something is selected, with one extra rule: LAY_MOVEPATTERNBYPOINTS needs
    ''' at least two entities. With nothing selected, codes 2032, LAY_COPYPATTERN and 2161 get False
    ''' silently and keep their tool. Any other tool gets a prompt and has glCurrUserTool cleared.
    ''' The two-entity failure shows a prompt but leaves the tool set.
    ''' </summary>
    Friend Function CheckForSelected() As Boolean
        Dim lNumSelected As Long
        Dim bOK As Boolean

        bOK = True
        If Not (gActiveCAD.IsAnythingSelected()) Then
            Select Case glCurrUserTool
                Case 2032, LAY_COPYPATTERN, 2161
                    bOK = False
                Case Else
                    bOK = False
                    sMsg = "Please select object(s) first and then choose the tool."
                    Call CustomBox(sMsg, 1)
                    glCurrUserTool = 0
            End Select
        Else
            Select Case glCurrUserTool
                Case LAY_MOVEPATTERNBYPOINTS
                    lNumSelected = gActiveCAD.GetSelectionCount()
                    If lNumSelected < 2 Then
                        sMsg = "Please select two or more adjoining objects."
                        Call CustomBox(sMsg, 1)
                        bOK = False
                    End If
            End Select
        End If
        Return bOK
    End Function

    ''' <summary>
    ''' A first pass counts selected entities of kind TEXTTEXT. None gives False and an empty
    ''' sTextToChange. Exactly one gives a second pass that copies its string, font, height, angle
    ''' and colour into udtText, its average point into gdpP0 and its handle into glEHandle0. Two or
    ''' more give True with an empty sTextToChange. If nothing is selected, the result is False and
    ''' sTextToChange is left untouched.
    ''' </summary>
    Friend Function CheckForSelectedText(ByRef sTextToChange As String) As Boolean
        Dim bOK As Boolean
        Dim lType As Long
        Dim lPrevEHandle As Long = 0
        Dim lCount As Integer = 0
        Dim lRed, lGreen, lBlue As Long

        If gActiveCAD.IsAnythingSelected() Then

            ' The handle from FirstSelected overwrites the one from First, so the walk starts at
            ' the first selected entity.
            bOK = gActiveCAD.First(lPrevEHandle)
            bOK = gActiveCAD.FirstSelected(lPrevEHandle)

            Do
                lType = gActiveCAD.GetKind(lPrevEHandle)

                If lType = TEXTTEXT Then
                    lCount += 1
                End If

                bOK = gActiveCAD.NextSelected(lPrevEHandle)
            Loop Until bOK = False

            If lCount = 0 Then
                bOK = False
                sTextToChange = ""
            Else
                If lCount = 1 Then
                    bOK = gActiveCAD.FirstSelected(lPrevEHandle)
                    Do
                        lType = gActiveCAD.GetKind(lPrevEHandle)

                        If lType = TEXTTEXT Then
                            sTextToChange = gActiveCAD.GetTextString(lPrevEHandle)
                            udtText.FontName = gActiveCAD.GetTextFont(lPrevEHandle)

                            udtText.TextHeight = gActiveCAD.GetTextHeight(lPrevEHandle)
                            udtText.TextAngle = gActiveCAD.GetTextAngle(lPrevEHandle)

                            gActiveCAD.GetColorRGB(lPrevEHandle, lRed, lGreen, lBlue)
                            ' CInt narrows the Long channels. Color.FromArgb accepts only 0 to 255
                            ' for each channel.
                            udtText.TextColor = Color.FromArgb(CInt(lRed), CInt(lGreen), CInt(lBlue))
                            Call GetPointBP(lPrevEHandle, lOPT_AVERAGE, gdpP0)
                            glEHandle0 = lPrevEHandle
                            Exit Do
                        End If

                        bOK = gActiveCAD.NextSelected(lPrevEHandle)
                    Loop Until bOK = False
                    bOK = True
                ElseIf lCount > 0 Then
                    bOK = True
                    sTextToChange = "" ' Reset it
                End If
            End If
        End If
        Return bOK
    End Function

    ''' <summary>
    ''' Copies the handles of selected entities into gTempEHandles in selection order and stores the
    ''' count in giEntityCount. ReDim takes an upper bound, so 4 selected entities give slots 0 to 4
    ''' and slot 4 stays unused. If an exception is caught, the function falls through and returns
    ''' the Integer default, 0.
    ''' </summary>
    Friend Function GetCounter() As Integer

        Dim lNumSelected As Long
        Dim lCurr As Long = -1
        Dim bOK As Boolean

        Try

            lNumSelected = gActiveCAD.GetSelectionCount()

            ' ReDim without Preserve discards the handles of the previous call.
            ReDim gTempEHandles(lNumSelected)

            If gActiveCAD.FirstSelected(lCurr) Then
                For i As Integer = 0 To lNumSelected - 1
                    ' Each pass reads the entity the control is positioned on: FirstSelected sets
                    ' it for the first pass, and the previous pass's NextSelected sets it after
                    ' that.
                    gActiveCAD.GetCurrentEntity(gTempEHandles(i))
                    bOK = gActiveCAD.NextSelected(lCurr)
                Next i
            End If

            giEntityCount = lNumSelected
            Return lNumSelected
        Catch exc As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, exc)
        End Try

    End Function

    ''' <summary>
    ''' Works like GetCounter but takes its order from SortSelected. The number filled and returned
    ''' is the lStatus that SortSelected reports, not the selection count. With 5 selected and
    ''' lStatus 5, slots 0 to 4 are filled and slot 5 is unused. A non-positive lStatus leaves the
    ''' array empty and is returned as the count.
    ''' </summary>
    Friend Function GetSortedEntityCounter() As Integer

        Dim lNumSelected As Long
        Dim lCount As Long
        Dim lStatus As Long = 0

        Dim listEntities As ArrayList

        Try

            lNumSelected = gActiveCAD.GetSelectionCount()

            ReDim gTempEHandles(lNumSelected)

            listEntities = gActiveCAD.SortSelected(lStatus)
            If lStatus > 0 Then

                For lCount = 0 To lStatus - 1
                    gTempEHandles(lCount) = listEntities(lCount)
                Next
            End If

            giEntityCount = lStatus
            Return lStatus
        Catch exc As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, exc)
        End Try

    End Function

    ''' <summary>
    ''' The outer Select admits only zoom codes. LAY_ZOOMREDRAW and LAY_ZOOMEXTENTS pass it but have
    ''' no inner case, so they only get the final redraw. Zoom-window leaves glCurrZoomTool set,
    ''' while every other handled zoom clears it.
    ''' </summary>
    Friend Sub ProcessZoomCommands()
        Select Case glCurrZoomTool
            Case LAY_ZOOMALL, LAY_ZOOMWINDOW, LAY_ZOOMIN, LAY_ZOOMOUT, LAY_ZOOMPREVIOUS, LAY_ZOOMREDRAW, LAY_ZOOMEXTENTS, LAY_ZOOMSELECTED
                Select Case glCurrZoomTool
                    Case LAY_ZOOMALL
                        gActiveCAD.ZoomAllTool()
                        glCurrZoomTool = 0
                        If glCurrUserTool = 0 Then
                            ' do nothing 
                        End If

                    Case LAY_ZOOMWINDOW
                        gActiveCAD.ZoomWindowTool()

                    Case LAY_ZOOMIN
                        gActiveCAD.ZoomInTool()
                        gActiveCAD.RedrawTool()
                        glCurrZoomTool = 0
                    Case LAY_ZOOMOUT
                        gActiveCAD.ZoomOutTool()
                        gActiveCAD.RedrawTool()
                        glCurrZoomTool = 0

                    Case LAY_ZOOMPREVIOUS
                        gActiveCAD.ZoomPreviousTool()
                        gActiveCAD.RedrawTool()
                        glCurrZoomTool = 0

                    Case LAY_ZOOMSELECTED
                        gActiveCAD.ZoomSelectedTool()
                        gActiveCAD.RedrawTool()
                        glCurrZoomTool = 0
                End Select
        End Select
        ' Redraw on every path, including codes that are not zoom tools.
        gActiveCAD.RedrawTool()
    End Sub

    ''' <summary>
    ''' With exactly one entity selected, it describes that entity by kind in frmYardage.lblCmd, or,
    ''' for a symbol, puts the pattern name and its placement count in frmYardage.sbPattern. With
    ''' several selected, it sums the lengths of lines, arcs and kind 102 into one total. With none,
    ''' it clears the label.
    ''' </summary>
    Friend Sub GetSelectedObjectProperties()

        Dim lType As Long
        Dim dLength As Double
        Dim lLayer, lCurr As Long
        Dim lNumSelected As Long = 0
        Dim bOK As Boolean

        Dim d0, d1, d2 As Double

        Dim sType As String = ""
        Dim sName As String = ""
        Dim sText As String = ""
        Dim sTotal As String = ""

        Try

            lNumSelected = gActiveCAD.GetSelectionCount()

            If lNumSelected = 1 Then

                bOK = gActiveCAD.First(lCurr)
                bOK = gActiveCAD.FirstSelected(lCurr)

                lType = gActiveCAD.GetKind(lCurr)
                lLayer = gActiveCAD.GetLayer(lCurr)

                Select Case lType
                    Case Is = LINETEXT
                        sName = "Line"
                        sType = GetObjectType(lLayer)
                        gActiveCAD.EntityLength(lCurr, dLength)
                        ' In inch mode the length is scaled by udtGlobal.dUnits, then rounded to
                        ' RoundUnits places and made positive. For example, 3.14159 with
                        ' RoundUnits 2 shows "Length: 3.14".
                        If udtGlobal.iUnits = lINCHES Then
                            dLength = dLength * udtGlobal.dUnits
                        End If
                        sText = "Object: " & sName & ", Type: " & sType & ", "
                        sTotal = "Length: " & Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits))
                        sTotal = sText & sTotal
                        frmYardage.lblCmd.Caption = sTotal

                    Case Is = ARCTEXT
                        sName = "Arc"
                        sType = GetObjectType(lLayer)
                        gActiveCAD.EntityLength(lCurr, dLength)
                        If udtGlobal.iUnits = lINCHES Then
                            dLength = dLength * udtGlobal.dUnits
                        End If
                        sText = "Object: " & sName & ", Type: " & sType & ", "
                        sTotal = "Length: " & Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits))
                        sTotal = sText & sTotal
                        frmYardage.lblCmd.Caption = sTotal
                    ' The code labels kind 3 as Circle and reports its length as the
                    ' circumference.
                    Case Is = 3
                        sName = "Circle"
                        sType = GetObjectType(lLayer)
                        gActiveCAD.EntityLength(lCurr, dLength)
                        If udtGlobal.iUnits = lINCHES Then
                            dLength = dLength * udtGlobal.dUnits
                        End If
                        sText = "Object: " & sName & ", Type: " & sType & ", "
                        sTotal = "Circumference: " & Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits))
                        sTotal = sText & sTotal
                        frmYardage.lblCmd.Caption = sTotal
                    Case Is = 2
                        sName = "Point"
                        ' sType is never set for this kind, so the text ends with an empty type.
                        sText = "Object: " & sName & ", Type: " & sType
                        sTotal = sTotal & sText
                        frmYardage.lblCmd.Caption = sTotal
                    Case Is = 125
                        sName = "Raster Image"
                        sText = "Object: " & sName
                        sTotal = sTotal & sText
                        frmYardage.lblCmd.Caption = sTotal
                    Case Is = 7
                        sName = "Text"
                        sText = "Object: " & sName
                        sTotal = sText
                        frmYardage.lblCmd.Caption = sTotal
                    Case Is = 102
                        sName = "Parabola"
                        gActiveCAD.EntityLength(lCurr, dLength)
                        If udtGlobal.iUnits = lINCHES Then
                            dLength = dLength * udtGlobal.dUnits
                        End If
                        sText = "Object: " & sName & ", "
                        sTotal = "Length: " & Math.Abs(Math.Round(dLength, udtGlobal.RoundUnits))
                        sTotal = sText & sTotal
                        frmYardage.lblCmd.Caption = sTotal
                    Case Is = SYMBOLTEXT

                        Dim symbolName As String = gActiveCAD.GetSymbolName(lCurr)
                        Dim iCount As Integer
                        iCount = gActiveCAD.GetSymbolPlacementCount(symbolName)
                        ' sTotal starts empty, so this appends to nothing and yields just the
                        ' pattern text.
                        sTotal += "Pattern: " & symbolName & "    Number Placed: " & iCount
                        Call DisplayStringToStatusBar_AnyColor(sTotal, 1, SystemColors.Control, frmYardage.sbPattern)
                End Select
            ElseIf lNumSelected > 0 Then
                bOK = gActiveCAD.FirstSelected(lCurr)

                For i As Integer = 0 To lNumSelected - 1
                    ' Only one of d0, d1 and d2 gets a value for each entity; other kinds add 0. A
                    ' line of 4 and an arc of 2.5 give a total of 6.5.
                    d0 = 0 : d1 = 0 : d2 = 0
                    lType = gActiveCAD.GetKind(lCurr)
                    If lType = LINETEXT Then
                        gActiveCAD.EntityLength(lCurr, d0)
                        d1 = 0
                        d2 = 0
                    ElseIf lType = ARCTEXT Then
                        gActiveCAD.EntityLength(lCurr, d1)
                        d0 = 0
                        d2 = 0
                    ElseIf lType = 102 Then
                        gActiveCAD.EntityLength(lCurr, d2)
                        d1 = 0
                        d0 = 0
                    End If

                    ' dLength starts at the Double default of 0, so this accumulates from zero.
                    dLength += (d0 + d1 + d2)

                    bOK = gActiveCAD.NextSelected(lCurr)

                Next i

                If udtGlobal.iUnits = lINCHES Then
                    dLength = dLength * udtGlobal.dUnits
                End If

                ' Unlike the single-entity case, the sum is rounded to a fixed 3 places and
                ' Math.Abs is not applied.
                sText = "Length of selected objects = " & Math.Round(dLength, 3)

                frmYardage.lblCmd.Caption = sText

            ElseIf lNumSelected = 0 Then
                frmYardage.lblCmd.Caption = ""
            End If

        Catch exc As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, exc)
        End Try

    End Sub

    ''' <summary>
    ''' Maps a layer number to its display label. Unlisted layers return Nothing, which joins into
    ''' the caller's text as an empty string.
    ''' </summary>
    Friend Function GetObjectType(ByVal lELayer As Long) As String
        Select Case lELayer
            Case 1
                Return "Cut Line"

            Case 14
                Return "Sew Line"

            Case 8
                Return "Internal Line"

            Case 11
                Return "Cut Out"

            Case 40
                Return "Dart Leg"

            Case 7
                Return "Grainline"

            Case 6
                Return "Mirror Line"

            Case 49
                Return "Foldline"

            Case 5
                Return "Grade Ref Line"

            Case 9
                Return "Stripe Line"

            Case 10
                Return "Plaid Line"

            Case 4
                Return "Notch"

            Case 13
                Return "Drill Hole"

            Case 16
                Return "Symbol"

            Case 15
                Return "Text"

            Case 80
                Return "T Notch"

            Case 81
                Return "Castle Notch"

            Case 82
                Return "Check Notch"

            Case 83
                Return "U Notch"

            Case 84
                Return "Valid Boundary"

            Case 85
                Return "Valid Internal Line"

            Case 86
                Return "Valid Internal Cut Out"

            Case 87
                Return "Valid Sewline"

            Case Else
                Return Nothing
        End Select
    End Function

    Friend Sub GetSymbolCount()

        ' This tool counts the placed patterns in variable udtLayout.TotalPlaced
        Dim bOK As Boolean
        Dim lTemp As Long = 0
        ' Zeroed first so repeated calls do not accumulate. The routine selects everything to walk
        ' it and ends with DeSelectAll, so any earlier user selection is lost.
        udtLayout.TotalPlaced = 0
        Dim lType As Long

        Try

            gActiveCAD.SelectAll()
            bOK = gActiveCAD.FirstSelected(lTemp)

            Do
                lType = gActiveCAD.GetKind(lTemp)
                If lType = SYMBOLTEXT Then

                    udtLayout.TotalPlaced += 1
                End If
                bOK = gActiveCAD.NextSelected(lTemp)
            Loop Until bOK = False

            bOK = gActiveCAD.DeSelectAll()
        Catch exc As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, exc)
        End Try
    End Sub

    Friend Sub GetTotalPieceArea()

        ' This tool puts the total area of the placed pattern(s) in 
        ' variable udtLayout.TotalPieceArea
        Dim bOK As Boolean
        Dim lTemp As Long = 0
        ' The total is zeroed before the walk. Each symbol entity adds ComputeAreaFromSelected,
        ' which works on whatever is selected at that moment. For the first symbol met, that is
        ' everything SelectAll picked.
        udtLayout.TotalPieceArea = 0

        Try
            Dim lType, lELayer As Long
            Dim dArea As Double = 0
            gActiveCAD.SelectAll()
            bOK = gActiveCAD.FirstSelected(lTemp)

            Do
                lType = gActiveCAD.GetKind(lTemp)
                lELayer = gActiveCAD.GetLayer(lTemp)

                If lType = SYMBOLTEXT Then
                    Dim sSymbolName As String = gActiveCAD.GetSymbolName(lTemp)

                    If gActiveCAD.IsAnythingSelected Then
                        dArea = gActiveCAD.ComputeAreaFromSelected()

                    End If

                    udtLayout.TotalPieceArea += dArea
                    gActiveCAD.DeSelectAll()
                    ' After each symbol the selection is cleared, the filter is reset and switched
                    ' off, SetEntitySection is called and the selection is cleared again.
                    gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
                    gActiveCAD.SetSelectionFilterActive(0)
                    bOK = gActiveCAD.SetEntitySection()
                    gActiveCAD.DeSelectAll()
                End If

                bOK = gActiveCAD.NextSelected(lTemp)
            Loop Until bOK = False

            ' The finished total is shown to the user through its default ToString formatting.
            sMsg = udtLayout.TotalPieceArea.ToString
            Call CustomBox(sMsg, 1)

        Catch exc As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, exc)
        End Try
    End Sub


End Module
