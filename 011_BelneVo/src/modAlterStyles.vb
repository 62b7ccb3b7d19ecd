' Produces altered copies of pattern pieces in a CAD drawing from measurement charts held in a SQL
' Server Compact database. StartAlterations loads a client chart into ClientValues and a base-size
' chart into BaseValues. Then, for each piece, SelectPieces selects the entities whose XDataLayer
' tag starts with giPieceCounter + 10, and AlterPattern redraws each one with its points moved by
' the XCoor and YCoor values for its stored point numbers, tagging the copy with the same piece
' number. State passes through globals, so giClientCounter, giPieceCounter and udtMeas.ChartType
' must be set before the routines that read them. The Get*Values routines derive fitting values
' from one array.
Imports System.Data.SqlServerCe
Imports System.Reflection

Module modAlterStyles

    ''' <summary>
    ''' Runs the alteration. In batch mode, for each client in turn, it loads that client's
    ''' chart and the base-size chart, alters every piece, labels the result and saves it as
    ''' StyleNum_ClientName. It then reloads the base pattern. Otherwise it alters the drawing
    ''' once, with no labels or save. Any exception stops the rest of the run, including the
    ''' remaining clients, and goes to GeneralError. A batch client with no chart for this body
    ''' is skipped.
    ''' </summary>
    Friend Sub StartAlterations()

        ' i is reused: after the client loop it takes the value CustomBox returns, and the delete
        ' loop below then resets it.
        Dim i As Integer
        Dim bStat As Boolean
        Dim sFile As String
        Dim lew As Integer
        Dim iAltered As Integer
        Dim sMsg As String

        Try

            ' Lets pending window messages be processed before the long run starts.
            Application.DoEvents()

            'Alter for all clients
            If giBatchType = modEnumerations.BatchTypes.BatchAlter Then 'BatchAlter=1

                ' giClientCount bounds the client list; with 0 clients the body never runs and the
                ' message reports 0 clients, since iAltered starts at 0.
                For i = 0 To giClientCount - 1

                    giPieceCounter = 0                          'Each piece must be given a unique counter so that it can be selected for AlterPattern()

                    ' The chart query, the skip check and DeleteClientCharts all read the client
                    ' name through giClientCounter, so it is set before any of them.
                    giClientCounter = i

                    'Chart Type
                    udtMeas.ChartType = 1
                    ' ChartType is part of the chart query, so it is set before each load. A
                    ' client with no chart for this body is skipped: nothing is altered or saved
                    ' under that name.
                    udtMeas.ChartName = gsClientNames(giClientCounter)
                    If Not CheckforMeasurementRecord() Then Continue For
                    ' Client values land in ClientValues and udtMeas. The base load below writes
                    ' the same udtMeas fields, so after both loads udtMeas holds base values
                    ' wherever the base row has them, while ClientValues keeps the client copy.
                    GetClientMeasurementData()

                    'Base Chart Type
                    udtMeas.ChartType = 2
                    GetBaseSizeMeasurementData()
                    ' Called only once both ClientValues and BaseValues have been filled for this
                    ' client.
                    LoadAlterMovements()

                    'Alterations
                    For lew = 0 To udtPatterns.NumPieces - 1
                        ' The loop variable lew is not used: giPieceCounter, reset to 0 above,
                        ' runs in step with it. AlterPattern tags its new entities with
                        ' giPieceCounter + 10, so the counter moves on only after AlterPattern,
                        ' and AddLabels later relies on piece i carrying tag i + 10.
                        SelectPieces()
                        GetGarmentType()
                        AlterPattern()
                        giPieceCounter = giPieceCounter + 1
                    Next lew

                    'DeSelect all objects
                    gActiveCAD.DeSelectAll()

                    'Add labels using client name
                    If gbAddLabels Then AddLabels()

                    'Label ALTDONE
                    AlterDone()

                    'Pattern type
                    udtGlobal.PatternType = modEnumerations.PatternTypes.Altered 'Altered=5

                    'GetPatternFilePath
                    GetPatternFilePath()

                    'Save LAS
                    gsSaveFile = gsFilePath + udtStyle.StyleNum + "_" & gsClientNames(giClientCounter) + gsFileExt
                    ' PatternType is set to Altered before GetPatternFilePath, so gsFilePath here
                    ' is the path fetched for that type. Example: StyleNum 101 and client ClientA
                    ' give 101_ClientA followed by gsFileExt. Labels and AlterDone have already
                    ' run, so they are part of what is saved.
                    bStat = gActiveCAD.SaveLAS(gsSaveFile)
                    ' iAltered counts the clients that reached the save; a client skipped at
                    ' CheckforMeasurementRecord is not counted.
                    iAltered = iAltered + 1

                    'Pattern type
                    If i < giClientCount Then
                        ' Within the loop i is always below giClientCount, so after every client,
                        ' the last included, the drawing is cleared and the base file, StyleNum
                        ' plus gsFileExt, is loaded again. This gives the next client the
                        ' unaltered pieces to work from.
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.RedrawTool()
                        udtGlobal.PatternType = modEnumerations.PatternTypes.Base 'Base=2
                        GetPatternFilePath()
                        sFile = gsFilePath + udtStyle.StyleNum + gsFileExt
                        bStat = gActiveCAD.LoadLAS(sFile)
                        gActiveCAD.ZoomAllTool()
                    End If
                Next i 'clients

                ' After the loop, the base pattern reloaded for the last client is cleared again,
                ' so a batch ends with an empty drawing.
                gActiveCAD.ClearDrawing()
                gActiveCAD.RedrawTool()
                sMsg = "Alterations complete for " & iAltered & " clients.  View altered patterns in the Pattern Viewer."
                i = CustomBox(sMsg, modEnumerations.MessageBoxOptions.btnOKOnly) 'Message Box

            Else

                'Chart Type
                udtMeas.ChartType = 1
                ' On this path there is no CheckforMeasurementRecord call. If no client chart
                ' matches, GetClientMeasurementData leaves udtMeas and ClientValues as they were.
                GetClientMeasurementData()

                'Base Chart Type
                udtMeas.ChartType = 2
                GetBaseSizeMeasurementData()
                LoadAlterMovements()

                'Alterations
                For lew = 0 To udtPatterns.NumPieces - 1
                    ' giPieceCounter is not reset on this path, so the first piece selected is the
                    ' one tagged with its current value plus 10.
                    SelectPieces()
                    GetGarmentType()
                    AlterPattern()
                    giPieceCounter = giPieceCounter + 1
                Next lew

                'DeSelect all objects
                gActiveCAD.DeSelectAll()

            End If

            'Delete charts for all clients
            If gbDeleteCharts Then

                ' This runs in both modes, for every client, after all charts have been read.
                ' The delete filters on udtMeas.ChartType, so it is set to the client chart type.
                udtMeas.ChartType = 1
                ' Deletes the client-type chart for every name in gsClientNames. This includes
                ' clients skipped in batch mode and, in single mode, all listed clients rather
                ' than only the one at giClientCounter.
                For i = 0 To giClientCount - 1
                    giClientCounter = i
                    DeleteClientCharts()
                Next i 'clients

            End If

        Catch ex As Exception
            ' Exceptions that reach here end the whole run. SelectPieces, AlterPattern, the two
            ' chart loads and DeleteClientCharts catch their own exceptions and report them
            ' through GeneralError, so a failure inside them lets the loops carry on.
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Finishes an altered drawing before it is saved. It makes layer 47 visible, sets
    ''' udtStyle.MTFDone, then runs EraseCircle, EraseLayers, CreateBlocks and SaveMTFDone in that
    ''' order. It has no error handler of its own, so an exception goes to the Catch in
    ''' StartAlterations and ends the run.
    ''' </summary>
    Friend Sub AlterDone()

        gActiveCAD.SetLayerDisplay(47, True) 'Notch layer 47

        'Pattern has been altered
        udtStyle.MTFDone = True
        EraseCircle()

        'Remove unwanted layers
        EraseLayers()

        'Remove unwanted blocks
        CreateBlocks()

        ' udtStyle.MTFDone was set to True earlier in this routine, before this call.
        SaveMTFDone()
        ' Leaves 14 as the -1 layer setting, in place of the 43 that AlterPattern set before
        ' drawing.
        gActiveCAD.SetLayer(-1, 14)

    End Sub

    ''' <summary>
    ''' Counts the selected entities and copies their handles into glTempHandle, returning the
    ''' count. The first pass only counts, so the array can be sized; the second fills it in
    ''' selection order. Example: with 3 selected, ReDim glTempHandle(3) makes slots 0 to 3, the
    ''' second pass fills 0 to 2 and leaves i at 3, which is returned. With nothing selected it
    ''' returns 0 and glTempHandle has one empty slot. If an exception occurs, the function returns
    ''' 0.
    ''' </summary>
    Friend Function GetAlterCounter() As Integer

        Dim i As Integer
        Dim bStat As Boolean
        Dim lType As Long, lSelected As Long

        Try

            i = 0
            bStat = gActiveCAD.First(lSelected)
            bStat = gActiveCAD.FirstSelected(lSelected)
            Do While bStat
                lType = gActiveCAD.GetKind(lSelected)
                i = i + 1
                bStat = gActiveCAD.NextSelected(lSelected)
            Loop
            ReDim glTempHandle(i)

            bStat = gActiveCAD.First(lSelected)
            If gActiveCAD.FirstSelected(lSelected) Then
                ' The bound i - 1 is taken once, from the count, before i is reused as the loop
                ' variable. When the loop ends, i is one past the bound, which is the count again.
                For i = 0 To i - 1
                    lType = gActiveCAD.GetKind(lSelected)
                    glTempHandle(i) = lSelected
                    bStat = gActiveCAD.NextSelected(lSelected)
                Next i 'entities
            End If

            GetAlterCounter = i

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function 'GetAlterCounter

    ''' <summary>
    ''' Redraws each entity of the current selection with its points moved and tags every new entity
    ''' as part of piece giPieceCounter. GetAlterCounter copies the handles first, and the loop
    ''' works from that fixed list while it adds entities. Each point moves by XCoor and YCoor at
    ''' the index read from the entity's PointNumber XData. Only lines, arcs, circles, points,
    ''' symbols and text are handled; any other kind adds nothing.
    ''' </summary>
    Friend Sub AlterPattern()

        Dim bStat As Boolean
        Dim i, l As Integer
        Dim lLayer As Long = -1
        Dim lBlockStart As Long
        Dim liBlockCounter As Integer
        Dim lim1, lim2, lim3 As Integer
        Dim pt1AD As New Point2d
        Dim pt2AD As New Point2d
        Dim pt3AD As New Point2d
        Dim ptP1 As New Point2d
        Dim ptP2 As New Point2d
        Dim ptP3 As New Point2d
        Dim dLineLth, dArcLth, dSymbolRot, dTextRot, dTextHeight As Double
        Dim sName, sFont, sString As String
        Dim siJustification As Short
        Dim lPieceNum As Long

        Try

            'First, find out how many pieces there are
            l = GetAlterCounter()

            ' Width, colour and layer 43 are set on -1 once, before the loop; the tag written for
            ' each new entity also ends in 43.
            gActiveCAD.SetLineWidth(-1, glEWidth)
            gActiveCAD.SetColor(-1, Color.Black)
            gActiveCAD.SetLayer(-1, 43)

            ' i runs over the handle list taken above; l is 0 when nothing is selected, so nothing
            ' is drawn. bStat starts False, so the first pass skips SetCurrentEntity. On later
            ' passes it runs only if the previous entity's last call returned True.
            For i = 0 To l - 1

                'if this is the first time through then skip
                If bStat Then bStat = gActiveCAD.SetCurrentEntity(glTempHandle(i))
                glEntityType = gActiveCAD.GetKind(glTempHandle(i))

                'start block
                lBlockStart = gActiveCAD.GetXData(glTempHandle(i), 5)

                'init variables
                pt1AD.X = 0.0
                ' Zeroing all three result points means an unmatched kind, or a branch that uses
                ' fewer points, carries no values over from the previous entity.
                pt1AD.Y = 0.0
                pt2AD.X = 0.0
                pt2AD.Y = 0.0
                pt3AD.X = 0.0
                pt3AD.Y = 0.0

                ' For lines, get the beginning point,else the center for the arc.  If circle,snap is center
                If glEntityType = EntityTypes.DTLine Then 'Is Line

                    'First find the lower left end of the line
                    '     and store it in ptP1
                    GetPointBP(glTempHandle(i), 0, ptP1)

                    '     and store it in ptP2
                    GetPointBP(glTempHandle(i), 1, ptP2)

                    'Recall the piece movement values
                    '     lim1 and lim2 are the two point object limits stored in Data.AMD
                    lim1 = gActiveCAD.GetXData(glTempHandle(i), modEnumerations.EXtendedData.PointNumber1) 'Data.AMD
                    lim2 = gActiveCAD.GetXData(glTempHandle(i), modEnumerations.EXtendedData.PointNumber2) 'Data.AMD

                    'Now add the move values to each point
                    '     to get where we want to put it
                    pt1AD.X = System.Math.Round(ptP1.X, 2) + XCoor(lim1)
                    ' On lines and arcs, the source coordinate is rounded to 2 places before the
                    ' move is added, and the sum is rounded again. Circles, points, symbols and
                    ' text round only the sum. Example: 2.344 with a move of 0.003 gives 2.34 here
                    ' (2.34 + 0.003 = 2.343) but 2.35 on the single-round path (2.347).
                    pt1AD.Y = System.Math.Round(ptP1.Y, 2) + YCoor(lim1)
                    pt2AD.X = System.Math.Round(ptP2.X, 2) + XCoor(lim2)
                    pt2AD.Y = System.Math.Round(ptP2.Y, 2) + YCoor(lim2)

                    pt1AD.X = System.Math.Round(pt1AD.X, 2)
                    pt1AD.Y = System.Math.Round(pt1AD.Y, 2)
                    pt2AD.X = System.Math.Round(pt2AD.X, 2)
                    pt2AD.Y = System.Math.Round(pt2AD.Y, 2)

                    'Determine if the line has a length
                    dLineLth = LINELENGTH(pt1AD, pt2AD)

                    'Add the line, if the length is greater than 0
                    If dLineLth > 0 Then
                        ' A zero-length result, such as both ends moving onto the same spot, adds
                        ' no line.
                        AddLineBP(pt1AD, pt2AD)
                    End If 'add line

                    'Put layer information in the drawing's LAS.

                    'Select last entity
                    bStat = gActiveCAD.Last(lLayer)
                    If bStat Then bStat = gActiveCAD.SetCurrentEntity(lLayer)

                    'Set the entity's layer
                    liBlockCounter = giPieceCounter + 10
                    ' The tag is built by joining text, not by arithmetic: giPieceCounter 5 gives
                    ' 15 & 43, the string 1543, stored as 1543. SelectPieces and AddLabels read
                    ' back only the first two digits, so the scheme holds for piece counters 0 to
                    ' 89, where the prefix stays two digits.
                    lPieceNum = liBlockCounter & 43
                    ' Each XData write runs only if every call before it in this chain returned
                    ' True.
                    If bStat Then bStat = gActiveCAD.SetXData(lLayer, EXtendedData.XDataLayer, lPieceNum)

                    'Set the entity's block start
                    If lBlockStart > 0 Then
                        ' The slot-5 value read at the top of the loop is carried over only for
                        ' lines and only when it is positive. Arcs, circles, points, symbols and
                        ' text get no block start.
                        If bStat Then bStat = gActiveCAD.SetXData(lLayer, EXtendedData.XDataBlockStart, lBlockStart)
                    End If

                    'For arcs, get the first, second (curve point) and last points
                ElseIf glEntityType = EntityTypes.DTArc Then 'Is Arc

                    ' Each of the three points has its own point number in XData, so each can move
                    ' by a different amount.
                    GetPointBP(glTempHandle(i), 0, ptP1)
                    GetPointBP(glTempHandle(i), 1, ptP2)
                    GetPointBP(glTempHandle(i), 2, ptP3)

                    lim1 = gActiveCAD.GetXData(glTempHandle(i), EXtendedData.PointNumber1) 'Data.AMD
                    lim2 = gActiveCAD.GetXData(glTempHandle(i), EXtendedData.PointNumber2) 'Data.AMD
                    lim3 = gActiveCAD.GetXData(glTempHandle(i), EXtendedData.PointNumber3) 'Data.AMD

                    pt1AD.X = System.Math.Round(ptP1.X, 2) + XCoor(lim1)
                    pt1AD.Y = System.Math.Round(ptP1.Y, 2) + YCoor(lim1)
                    pt2AD.X = System.Math.Round(ptP2.X, 2) + XCoor(lim2)
                    pt2AD.Y = System.Math.Round(ptP2.Y, 2) + YCoor(lim2)
                    pt3AD.X = System.Math.Round(ptP3.X, 2) + XCoor(lim3)
                    pt3AD.Y = System.Math.Round(ptP3.Y, 2) + YCoor(lim3)

                    pt1AD.X = System.Math.Round(pt1AD.X, 2)
                    pt1AD.Y = System.Math.Round(pt1AD.Y, 2)
                    pt2AD.X = System.Math.Round(pt2AD.X, 2)
                    pt2AD.Y = System.Math.Round(pt2AD.Y, 2)
                    pt3AD.X = System.Math.Round(pt3AD.X, 2)
                    pt3AD.Y = System.Math.Round(pt3AD.Y, 2)

                    'Determine the length of the arc
                    dArcLth = LENGTHOFARC(pt1AD, pt2AD, pt3AD)

                    'Add the arc, if the length is greater than 0
                    '    Else add line
                    If dArcLth > 0 Then
                        AddArcBP(pt1AD, pt2AD, pt3AD)
                    Else
                        ' When LENGTHOFARC gives 0 or less, a straight line from the first to the
                        ' last moved point is drawn instead, and the moved curve point is dropped.
                        AddLineBP(pt1AD, pt3AD)
                    End If 'add arc/line

                    'Select last entity
                    bStat = gActiveCAD.Last(lLayer)
                    If bStat Then bStat = gActiveCAD.SetCurrentEntity(lLayer)

                    'Set the entity's layer
                    liBlockCounter = giPieceCounter + 10
                    lPieceNum = liBlockCounter & 43
                    If bStat Then bStat = gActiveCAD.SetXData(lLayer, EXtendedData.XDataLayer, lPieceNum)

                    'For circles, get the center point
                ElseIf glEntityType = EntityTypes.DTCircle Then 'Is Circle

                    ' The circle is read as two points, indices 0 and 1. Each is moved by its own
                    ' point number before AddCircleBP builds the new circle from the pair.
                    GetPointBP(glTempHandle(i), 0, ptP1)
                    GetPointBP(glTempHandle(i), 1, ptP2)

                    lim1 = gActiveCAD.GetXData(glTempHandle(i), EXtendedData.PointNumber1)
                    lim2 = gActiveCAD.GetXData(glTempHandle(i), EXtendedData.PointNumber2)

                    pt1AD.X = ptP1.X + XCoor(lim1)
                    pt1AD.Y = ptP1.Y + YCoor(lim1)
                    pt2AD.X = ptP2.X + XCoor(lim2)
                    pt2AD.Y = ptP2.Y + YCoor(lim2)

                    pt1AD.X = System.Math.Round(pt1AD.X, 2)
                    pt1AD.Y = System.Math.Round(pt1AD.Y, 2)
                    pt2AD.X = System.Math.Round(pt2AD.X, 2)
                    pt2AD.Y = System.Math.Round(pt2AD.Y, 2)

                    'Add the circle
                    AddCircleBP(pt1AD, pt2AD)

                    'Select last entity
                    bStat = gActiveCAD.Last(lLayer)
                    If bStat Then bStat = gActiveCAD.SetCurrentEntity(lLayer)

                    'Set the entity's layer
                    liBlockCounter = giPieceCounter + 10
                    lPieceNum = liBlockCounter & 43
                    If bStat Then bStat = gActiveCAD.SetXData(lLayer, EXtendedData.XDataLayer, lPieceNum)

                    'For pts get the point
                ElseIf glEntityType = EntityTypes.DTPoint Then 'point

                    GetPointBP(glTempHandle(i), 0, ptP1)
                    lim1 = gActiveCAD.GetXData(glTempHandle(i), EXtendedData.PointNumber1)
                    pt1AD.X = ptP1.X + XCoor(lim1)
                    pt1AD.Y = ptP1.Y + YCoor(lim1)

                    pt1AD.X = System.Math.Round(pt1AD.X, 2)
                    pt1AD.Y = System.Math.Round(pt1AD.Y, 2)

                    AddPointBP(pt1AD)

                    'Select last entity
                    bStat = gActiveCAD.Last(lLayer)
                    If bStat Then bStat = gActiveCAD.SetCurrentEntity(lLayer)

                    'Set the entity's layer
                    liBlockCounter = giPieceCounter + 10
                    lPieceNum = liBlockCounter & 43
                    If bStat Then bStat = gActiveCAD.SetXData(lLayer, EXtendedData.XDataLayer, lPieceNum)

                    'For symbols get the insertion point and rotation
                ElseIf glEntityType = EntityTypes.DTSymbol Then 'symbol

                    GetPointBP(glTempHandle(i), 0, ptP1)
                    lim1 = gActiveCAD.GetXData(glTempHandle(i), EXtendedData.PointNumber1)
                    pt1AD.X = ptP1.X + XCoor(lim1)
                    pt1AD.Y = ptP1.Y + YCoor(lim1)

                    pt1AD.X = System.Math.Round(pt1AD.X, 2)
                    pt1AD.Y = System.Math.Round(pt1AD.Y, 2)

                    ' Name and rotation are read from the source before the new symbol is added.
                    ' AddSymbolBP takes only name and position, so the rotation is applied
                    ' afterwards to the entity found by Last.
                    sName = gActiveCAD.GetSymbolName(glTempHandle(i))
                    dSymbolRot = gActiveCAD.GetSymAngle(glTempHandle(i))
                    AddSymbolBP(sName, pt1AD)

                    'Select last entity
                    bStat = gActiveCAD.Last(lLayer)
                    If bStat Then bStat = gActiveCAD.SetCurrentEntity(lLayer)

                    ' This call runs even if Last failed, and its result decides whether the tag
                    ' below is written.
                    bStat = gActiveCAD.SetSymAngle(lLayer, dSymbolRot)

                    'Set the entity's layer
                    liBlockCounter = giPieceCounter + 10
                    lPieceNum = liBlockCounter & 43
                    If bStat Then bStat = gActiveCAD.SetXData(lLayer, EXtendedData.XDataLayer, lPieceNum)

                ElseIf glEntityType = modEnumerations.EntityTypes.DTText Then 'text
                    GetPointBP(glTempHandle(i), 0, ptP1)

                    lim1 = gActiveCAD.GetXData(glTempHandle(i), EXtendedData.PointNumber1) 'Data.AMD

                    pt1AD.X = ptP1.X + XCoor(lim1)
                    pt1AD.Y = ptP1.Y + YCoor(lim1)

                    pt1AD.X = System.Math.Round(pt1AD.X, 2)
                    pt1AD.Y = System.Math.Round(pt1AD.Y, 2)

                    ' Angle, font, height and justification are read from the source text and set
                    ' on the -1 target before AddTextBP is called, as width, colour and layer are
                    ' set before drawing at the top of the routine.
                    dTextRot = gActiveCAD.GetTextAngle(glTempHandle(i))
                    sFont = gActiveCAD.GetTextFont(glTempHandle(i))
                    dTextHeight = gActiveCAD.GetTextHeight(glTempHandle(i))
                    siJustification = gActiveCAD.GetTextJustification(glTempHandle(i))
                    sString = gActiveCAD.GetTextString(glTempHandle(i))
                    gActiveCAD.SetTextAngle(-1, dTextRot)
                    gActiveCAD.SetTextFont(-1, sFont)
                    gActiveCAD.SetTextHeight(-1, dTextHeight)
                    gActiveCAD.SetTextJustification(-1, siJustification)
                    AddTextBP(pt1AD, sString)

                    'Select last entity
                    bStat = gActiveCAD.Last(lLayer)
                    If bStat Then bStat = gActiveCAD.SetCurrentEntity(lLayer)

                    'Set the entity's layer
                    liBlockCounter = giPieceCounter + 10
                    lPieceNum = liBlockCounter & 43
                    If bStat Then bStat = gActiveCAD.SetXData(lLayer, EXtendedData.XDataLayer, lPieceNum)

                End If
                ' End for each entity

            Next i 'for each entity

            ' One redraw after the whole list, not one per entity.
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the selection, walks every entity and selects those whose XDataLayer value begins
    ''' with the two digits of giPieceCounter + 10. Example: giPieceCounter 3 selects tags such as
    ''' 1343. AlterPattern works on this selection. The copies it adds carry the same tag, so
    ''' running this again for the same counter would include them.
    ''' </summary>
    Friend Sub SelectPieces()

        Dim bStat As Boolean
        Dim lIncludeInNest As Long
        Dim iBlockNumber As Integer
        Dim lHandle As Long

        Try

            gActiveCAD.DeSelectAll()
            bStat = gActiveCAD.First(lHandle)
            Do While bStat
                lIncludeInNest = gActiveCAD.GetXData(lHandle, modEnumerations.EXtendedData.XDataLayer)
                ' Mid turns the Long into text and takes its first two characters, which become an
                ' Integer again: 1343 gives 13. A one-digit or negative value gives less than 10,
                ' so it matches no piece while giPieceCounter is 0 or more.
                iBlockNumber = Mid(lIncludeInNest, 1, 2)
                If iBlockNumber = giPieceCounter + 10 Then gActiveCAD.SetSelected(lHandle, True)
                bStat = gActiveCAD.Next(lHandle)
            Loop

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the Charts rows for the client at giClientCounter with the current
    ''' udtGlobal.BodyType and udtMeas.ChartType. The name is passed as a parameter, with Nothing
    ''' sent as an empty string; the two numbers are joined into the SQL text. The connection is
    ''' closed in Finally whether or not the delete succeeds. Errors go to GeneralError and are not
    ''' rethrown.
    ''' </summary>
    Friend Sub DeleteClientCharts()

        Dim ccnConnection As New SqlCeConnection(gsStylesData)
        Dim ccmdCommand As New SqlCeCommand
        Dim sQuery As String

        Try

            'Set connection
            ccmdCommand.Connection = ccnConnection

            'Open the connection and execute the delete command. 
            ccnConnection.Open()

            'Query String
            sQuery = "DELETE FROM Charts WHERE ChartName = @ChartName AND BodyType = " & udtGlobal.BodyType & " AND ChartType = " & udtMeas.ChartType

            'Execute the query
            ccmdCommand.CommandText = sQuery
            ccmdCommand.Parameters.AddWithValue("@ChartName", If(gsClientNames(giClientCounter), ""))
            ' No matching row is not an error; ExecuteNonQuery then just affects 0 rows.
            ccmdCommand.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ccnConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the chart row for the name in gsClientNames at giClientCounter, with the current
    ''' BodyType and ChartType, and copies its columns into udtMeas and ClientValues. If several
    ''' rows match, only the first is used. With no match nothing changes, and a NULL column leaves
    ''' its field as before, so values from an earlier load can remain. Fill opens and closes the
    ''' connection itself.
    ''' </summary>
    Friend Sub GetClientMeasurementData()

        Dim ccnConnection As New SqlCeConnection(gsStylesData)
        Dim sQuery As String
        Dim dteSelection As New DataTable
        Dim drMeas As DataRow
        Dim adpMeas As SqlCeDataAdapter

        Try

            ' Create a query

            sQuery = "SELECT * FROM Charts WHERE ChartName = @ChartName AND BodyType = " & udtGlobal.BodyType & " AND ChartType = " & udtMeas.ChartType

            ' Fill the table.
            adpMeas = New SqlCeDataAdapter(sQuery, ccnConnection)
            adpMeas.SelectCommand.Parameters.AddWithValue("@ChartName", If(gsClientNames(giClientCounter), ""))
            adpMeas.Fill(dteSelection)

            If dteSelection.Rows.Count = 0 Then
            Else
                drMeas = dteSelection.Rows(0)

                If Not IsDBNull(drMeas.Item("Chest")) Then udtMeas.ChestCir = drMeas.Item("Chest")
                If Not IsDBNull(drMeas.Item("Cb")) Then udtMeas.Cb = drMeas.Item("Cb")
                If Not IsDBNull(drMeas.Item("BWidth")) Then udtMeas.BWidth = drMeas.Item("BWidth")
                If Not IsDBNull(drMeas.Item("BSlope")) Then udtMeas.BSlope = drMeas.Item("BSlope")
                If Not IsDBNull(drMeas.Item("Neck")) Then udtMeas.NeckCir = drMeas.Item("Neck")
                If Not IsDBNull(drMeas.Item("Waist")) Then udtMeas.WaistCir = drMeas.Item("Waist")
                If Not IsDBNull(drMeas.Item("Hip")) Then udtMeas.HipCir = drMeas.Item("Hip")
                If Not IsDBNull(drMeas.Item("CrotchLength")) Then udtMeas.CrotchLength = drMeas.Item("CrotchLength")
                If Not IsDBNull(drMeas.Item("ShWrist")) Then udtMeas.ShWrist = drMeas.Item("ShWrist")
                If Not IsDBNull(drMeas.Item("Bicep")) Then udtMeas.Bicep = drMeas.Item("Bicep")
                If Not IsDBNull(drMeas.Item("Height")) Then udtMeas.Height = drMeas.Item("Height")
                If Not IsDBNull(drMeas.Item("BustDepth")) Then udtMeas.BustDepth = drMeas.Item("BustDepth")
                If Not IsDBNull(drMeas.Item("BustPt")) Then udtMeas.BustPoint = drMeas.Item("BustPt")
                ' BraSize is stored as text, unlike the numeric columns.
                If Not IsDBNull(drMeas.Item("BraSize")) Then udtMeas.BraCupSize = drMeas.Item("BraSize").ToString
                If Not IsDBNull(drMeas.Item("BraBustCir")) Then udtMeas.BraBustCir = drMeas.Item("BraBustCir")
                If Not IsDBNull(drMeas.Item("BraBustPt")) Then udtMeas.BraBustPt = drMeas.Item("BraBustPt")
                If Not IsDBNull(drMeas.Item("BustCurve")) Then udtMeas.BustCurve = drMeas.Item("BustCurve")
                If Not IsDBNull(drMeas.Item("BustMound")) Then udtMeas.BustMound = drMeas.Item("BustMound")
                If Not IsDBNull(drMeas.Item("BustRadius")) Then udtMeas.BustRadius = drMeas.Item("BustRadius")
                ' Units goes only to udtMeas; ClientValues has no slot for it.
                If Not IsDBNull(drMeas.Item("Units")) Then udtMeas.Units = drMeas.Item("Units")

                ' ClientValues slots 1 to 18 take the same columns. The Get*ClientValues routines
                ' read these slots by modEnumerations.Measurements members, so slot numbers and
                ' those enum values have to agree. Slot 16 holds BustMound and 17 BustCurve, the
                ' reverse of the column order above.
                If Not IsDBNull(drMeas.Item("Chest")) Then ClientValues(1) = drMeas.Item("Chest")
                If Not IsDBNull(drMeas.Item("Cb")) Then ClientValues(2) = drMeas.Item("Cb")
                If Not IsDBNull(drMeas.Item("BWidth")) Then ClientValues(3) = drMeas.Item("BWidth")
                If Not IsDBNull(drMeas.Item("BSlope")) Then ClientValues(4) = drMeas.Item("BSlope")
                If Not IsDBNull(drMeas.Item("Neck")) Then ClientValues(5) = drMeas.Item("Neck")
                If Not IsDBNull(drMeas.Item("Waist")) Then ClientValues(6) = drMeas.Item("Waist")
                If Not IsDBNull(drMeas.Item("Hip")) Then ClientValues(7) = drMeas.Item("Hip")
                If Not IsDBNull(drMeas.Item("CrotchLength")) Then ClientValues(8) = drMeas.Item("CrotchLength")
                If Not IsDBNull(drMeas.Item("Height")) Then ClientValues(11) = drMeas.Item("Height")
                If Not IsDBNull(drMeas.Item("ShWrist")) Then ClientValues(9) = drMeas.Item("ShWrist")
                If Not IsDBNull(drMeas.Item("Bicep")) Then ClientValues(10) = drMeas.Item("Bicep")
                If Not IsDBNull(drMeas.Item("BustDepth")) Then ClientValues(12) = drMeas.Item("BustDepth")
                If Not IsDBNull(drMeas.Item("BustPt")) Then ClientValues(13) = drMeas.Item("BustPt")
                ' BraSize has no slot; this repeats the udtMeas assignment above.
                If Not IsDBNull(drMeas.Item("BraSize")) Then udtMeas.BraCupSize = drMeas.Item("BraSize").ToString
                If Not IsDBNull(drMeas.Item("BraBustCir")) Then ClientValues(14) = drMeas.Item("BraBustCir")
                If Not IsDBNull(drMeas.Item("BraBustPt")) Then ClientValues(15) = drMeas.Item("BraBustPt")
                If Not IsDBNull(drMeas.Item("BustMound")) Then ClientValues(16) = drMeas.Item("BustMound")
                If Not IsDBNull(drMeas.Item("BustCurve")) Then ClientValues(17) = drMeas.Item("BustCurve")
                If Not IsDBNull(drMeas.Item("BustRadius")) Then ClientValues(18) = drMeas.Item("BustRadius")

            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dteSelection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same load as GetClientMeasurementData, but the chart is chosen by gsBaseSizeName and the
    ''' values go to BaseValues. It writes the same udtMeas fields. Called after the client load, as
    ''' StartAlterations does, it leaves base values in udtMeas wherever the base row has them. The
    ''' caller must set ChartType first.
    ''' </summary>
    Friend Sub GetBaseSizeMeasurementData()

        Dim ccnConnection As New SqlCeConnection(gsStylesData)
        Dim sQuery As String
        Dim dteSelection As New DataTable
        Dim drMeas As DataRow
        Dim adpMeas As SqlCeDataAdapter

        Try

            ' Create a query
            sQuery = "SELECT * FROM Charts WHERE ChartName = @ChartName AND BodyType = " & udtGlobal.BodyType & " AND ChartType = " & udtMeas.ChartType

            ' Fill the table.
            adpMeas = New SqlCeDataAdapter(sQuery, ccnConnection)
            adpMeas.SelectCommand.Parameters.AddWithValue("@ChartName", If(gsBaseSizeName, ""))
            adpMeas.Fill(dteSelection)

            If dteSelection.Rows.Count = 0 Then
            Else
                drMeas = dteSelection.Rows(0)

                If Not IsDBNull(drMeas.Item("Chest")) Then udtMeas.ChestCir = drMeas.Item("Chest")
                If Not IsDBNull(drMeas.Item("Cb")) Then udtMeas.Cb = drMeas.Item("Cb")
                If Not IsDBNull(drMeas.Item("BWidth")) Then udtMeas.BWidth = drMeas.Item("BWidth")
                If Not IsDBNull(drMeas.Item("BSlope")) Then udtMeas.BSlope = drMeas.Item("BSlope")
                If Not IsDBNull(drMeas.Item("Neck")) Then udtMeas.NeckCir = drMeas.Item("Neck")
                If Not IsDBNull(drMeas.Item("Waist")) Then udtMeas.WaistCir = drMeas.Item("Waist")
                If Not IsDBNull(drMeas.Item("Hip")) Then udtMeas.HipCir = drMeas.Item("Hip")
                If Not IsDBNull(drMeas.Item("CrotchLength")) Then udtMeas.CrotchLength = drMeas.Item("CrotchLength")
                If Not IsDBNull(drMeas.Item("ShWrist")) Then udtMeas.ShWrist = drMeas.Item("ShWrist")
                If Not IsDBNull(drMeas.Item("Bicep")) Then udtMeas.Bicep = drMeas.Item("Bicep")
                If Not IsDBNull(drMeas.Item("Height")) Then udtMeas.Height = drMeas.Item("Height")
                If Not IsDBNull(drMeas.Item("BustDepth")) Then udtMeas.BustDepth = drMeas.Item("BustDepth")
                If Not IsDBNull(drMeas.Item("BustPt")) Then udtMeas.BustPoint = drMeas.Item("BustPt")
                If Not IsDBNull(drMeas.Item("BraSize")) Then udtMeas.BraCupSize = drMeas.Item("BraSize").ToString
                If Not IsDBNull(drMeas.Item("BraBustCir")) Then udtMeas.BraBustCir = drMeas.Item("BraBustCir")
                If Not IsDBNull(drMeas.Item("BraBustPt")) Then udtMeas.BraBustPt = drMeas.Item("BraBustPt")
                If Not IsDBNull(drMeas.Item("BustCurve")) Then udtMeas.BustCurve = drMeas.Item("BustCurve")
                If Not IsDBNull(drMeas.Item("BustMound")) Then udtMeas.BustMound = drMeas.Item("BustMound")
                If Not IsDBNull(drMeas.Item("BustRadius")) Then udtMeas.BustRadius = drMeas.Item("BustRadius")
                If Not IsDBNull(drMeas.Item("Units")) Then udtMeas.Units = drMeas.Item("Units")

                ' BaseValues uses the same slot numbers as ClientValues, so the base and client
                ' values for a measurement share an index.
                If Not IsDBNull(drMeas.Item("Chest")) Then BaseValues(1) = drMeas.Item("Chest")
                If Not IsDBNull(drMeas.Item("Cb")) Then BaseValues(2) = drMeas.Item("Cb")
                If Not IsDBNull(drMeas.Item("BWidth")) Then BaseValues(3) = drMeas.Item("BWidth")
                If Not IsDBNull(drMeas.Item("BSlope")) Then BaseValues(4) = drMeas.Item("BSlope")
                If Not IsDBNull(drMeas.Item("Neck")) Then BaseValues(5) = drMeas.Item("Neck")
                If Not IsDBNull(drMeas.Item("Waist")) Then BaseValues(6) = drMeas.Item("Waist")
                If Not IsDBNull(drMeas.Item("Hip")) Then BaseValues(7) = drMeas.Item("Hip")
                If Not IsDBNull(drMeas.Item("CrotchLength")) Then BaseValues(8) = drMeas.Item("CrotchLength")
                If Not IsDBNull(drMeas.Item("ShWrist")) Then BaseValues(9) = drMeas.Item("ShWrist")
                If Not IsDBNull(drMeas.Item("Bicep")) Then BaseValues(10) = drMeas.Item("Bicep")
                If Not IsDBNull(drMeas.Item("Height")) Then BaseValues(11) = drMeas.Item("Height")
                If Not IsDBNull(drMeas.Item("BustDepth")) Then BaseValues(12) = drMeas.Item("BustDepth")
                If Not IsDBNull(drMeas.Item("BustPt")) Then BaseValues(13) = drMeas.Item("BustPt")
                If Not IsDBNull(drMeas.Item("BraSize")) Then udtMeas.BraCupSize = drMeas.Item("BraSize").ToString
                If Not IsDBNull(drMeas.Item("BraBustCir")) Then BaseValues(14) = drMeas.Item("BraBustCir")
                If Not IsDBNull(drMeas.Item("BraBustPt")) Then BaseValues(15) = drMeas.Item("BraBustPt")
                If Not IsDBNull(drMeas.Item("BustMound")) Then BaseValues(16) = drMeas.Item("BustMound")
                If Not IsDBNull(drMeas.Item("BustCurve")) Then BaseValues(17) = drMeas.Item("BustCurve")
                If Not IsDBNull(drMeas.Item("BustRadius")) Then BaseValues(18) = drMeas.Item("BustRadius")

            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dteSelection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills its ByRef arguments with measurements from BaseValues and fitting values derived from
    ''' them. GetWomenClientValues repeats these steps on ClientValues, so a formula changed here
    ''' must change there too for base and client results to stay comparable. The worked values
    ''' below assume Cb 16, BWidth 15, NeckCir 14, Height 64, HipCir 40 and CrotchLength 30.
    ''' </summary>
    Friend Sub GetWomenBaseValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double, ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double, ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double, ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double, ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double, ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double, ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double, ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        Dim BackShoulderLength As Double, clr As Double

        'Get base values
        ChestCir = BaseValues(modEnumerations.Measurements.OChest)
        Cb = BaseValues(modEnumerations.Measurements.CenterBack)
        BWidth = BaseValues(modEnumerations.Measurements.BackWidth)
        NeckCir = BaseValues(modEnumerations.Measurements.OmNeckCir)
        WaistCir = BaseValues(modEnumerations.Measurements.OWaistCir)
        HipCir = BaseValues(modEnumerations.Measurements.OHipCir)
        CrotchLength = BaseValues(modEnumerations.Measurements.CrotchLength)
        ' Height is used only for Outseam and is not returned.
        Dim dHeight As Double = BaseValues(modEnumerations.Measurements.Height)
        ShWrist = BaseValues(modEnumerations.Measurements.ShWrist)
        BicepCir = BaseValues(modEnumerations.Measurements.BicepCir)
        BustDepth = BaseValues(modEnumerations.Measurements.BustDepth)
        BustApex = BaseValues(modEnumerations.Measurements.BustPt)

        ' For women, Underbust comes from GetUnderbustMeasurement, not from ChestCir as in the
        ' men's and children's routines.
        Underbust = GetUnderbustMeasurement()

        'Calcualted Fitting Values
        Cf = Cb - 1.5
        ' With Cb 16: Cf 14.5, BSlope 17.25 and FSlope 17.5; with BWidth 15, FWidth is 14.5.
        BSlope = Cb + 1.25
        FSlope = Cf + 3
        FWidth = BWidth - 0.5
        ' NeckCir divided by pi is the neck diameter, so ShLth is half of what FWidth leaves after
        ' the neck, minus 0.625: (14.5 - 4.456) / 2 - 0.625 = 4.397, rounded to 4.40.
        ShLth = System.Math.Round(((FWidth - NeckCir / 3.14159265358979) / 2) - 0.625, 2)
        ' Outseam is 64 - (16 - 8) = 56, which gives HipDepth 56 / 3.8 * 0.6 = 8.84 and KneeDepth
        ' 28.
        Outseam = System.Math.Round(dHeight - (Cb - 8), 2)
        HipDepth = System.Math.Round((Outseam / 3.8) * 0.6, 2)
        KneeDepth = System.Math.Round(Outseam / 2, 2)
        ' Crotch is (30 - 40 * 0.125) / 1.95 = 25 / 1.95 = 12.82.
        Crotch = System.Math.Round((CrotchLength - (HipCir * 0.125)) / 1.95, 2)
        WristCir = BicepCir / 2
        ' FShHt is the other side of a right triangle with hypotenuse FSlope and base FWidth / 2:
        ' sqrt(17.5^2 - 7.25^2) = sqrt(253.69) = 15.93. If FWidth / 2 exceeds FSlope, Math.Sqrt
        ' returns NaN, which carries into every result that uses it.
        FShHt = System.Math.Round(Math.Sqrt(System.Math.Pow(FSlope, 2) - System.Math.Pow(FWidth / 2, 2)), 2)
        Ff = Cf + 2.75
        FSw = FWidth / 2
        ' clr is 17.25 - 15.93 = 1.32.
        clr = Ff - FShHt
        ' Despite its name, this holds a squared length: 4.40^2 - 1.32^2 = 17.62, whose root is
        ' taken on the next line. If clr exceeds ShLth the value is negative and the root is NaN;
        ' the children's routines substitute 0.5 instead.
        BackShoulderLength = (System.Math.Pow(ShLth, 2)) - (System.Math.Pow(clr, 2))
        ' FShRise is 7.25 - sqrt(17.62) = 7.25 - 4.20 = 3.05.
        FShRise = System.Math.Round(FSw - Math.Sqrt(BackShoulderLength), 2)
        ' Depth is 14.5 / 3 * 2 = 9.67 and CbWaist 9.67 + 1 - 8 = 2.67; neither is rounded.
        Depth = (Cf / 3) * 2
        CbWaist = Depth + 1 - (Cb / 2)
        ' BShHt is 2.67 + sqrt(17.25^2 - 7.5^2) = 2.67 + 15.53 = 18.20. Here the base is the full
        ' BWidth / 2, not FWidth / 2.
        BShHt = System.Math.Round(CbWaist + Math.Sqrt(System.Math.Pow(BSlope, 2) - System.Math.Pow(BWidth / 2, 2)), 2)

    End Sub

    ''' <summary>
    ''' Client counterpart of GetWomenBaseValues: the same steps, with every measurement taken from
    ''' ClientValues, so the two results differ only by the chart values loaded.
    ''' </summary>
    Friend Sub GetWomenClientValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double, ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double, ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double, ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double, ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double, ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double, ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double, ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        Dim BackShoulderLength As Double, clr As Double

        'Get client values
        ChestCir = ClientValues(modEnumerations.Measurements.OChest)
        Cb = ClientValues(modEnumerations.Measurements.CenterBack)
        BWidth = ClientValues(modEnumerations.Measurements.BackWidth)
        NeckCir = ClientValues(modEnumerations.Measurements.OmNeckCir)
        WaistCir = ClientValues(modEnumerations.Measurements.OWaistCir)
        HipCir = ClientValues(modEnumerations.Measurements.OHipCir)
        CrotchLength = ClientValues(modEnumerations.Measurements.CrotchLength)
        Dim dHeight As Double = ClientValues(modEnumerations.Measurements.Height)
        ShWrist = ClientValues(modEnumerations.Measurements.ShWrist)
        BicepCir = ClientValues(modEnumerations.Measurements.BicepCir)
        BustDepth = ClientValues(modEnumerations.Measurements.BustDepth)
        BustApex = ClientValues(modEnumerations.Measurements.BustPt)

        Underbust = GetUnderbustMeasurement()

        'Calculated Fitting Values
        Cf = Cb - 1.5
        BSlope = Cb + 1.25
        FSlope = Cf + 3
        FWidth = BWidth - 0.5

        ShLth = System.Math.Round(((FWidth - NeckCir / 3.14159265358979) / 2) - 0.625, 2)
        Outseam = System.Math.Round(dHeight - (Cb - 8), 2)
        HipDepth = System.Math.Round((Outseam / 3.8) * 0.6, 2)
        KneeDepth = System.Math.Round(Outseam / 2, 2)
        Crotch = System.Math.Round((CrotchLength - (HipCir * 0.125)) / 1.95, 2)
        WristCir = BicepCir / 2
        FShHt = System.Math.Round(Math.Sqrt(System.Math.Pow(FSlope, 2) - System.Math.Pow(FWidth / 2, 2)), 2)
        Ff = Cf + 2.75
        FSw = FWidth / 2
        clr = Ff - FShHt
        BackShoulderLength = (System.Math.Pow(ShLth, 2)) - (System.Math.Pow(clr, 2))
        FShRise = System.Math.Round(FSw - Math.Sqrt(BackShoulderLength), 2)
        Depth = (Cf / 3) * 2
        CbWaist = Depth + 1 - (Cb / 2)
        BShHt = System.Math.Round(CbWaist + Math.Sqrt(System.Math.Pow(BSlope, 2) - System.Math.Pow(BWidth / 2, 2)), 2)

    End Sub

    ''' <summary>
    ''' Men's version on BaseValues. BustDepth, BustApex and Underbust are derived instead of read,
    ''' and BSlope adds 1.5 to Cb rather than 1.25. The other formulas match the women's routines,
    ''' so their worked values apply, except that Cb 16 gives BSlope 17.5 here.
    ''' </summary>
    Friend Sub GetMenBaseValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double, ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double, ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double, ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double, ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double, ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double, ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double, ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        Dim BackShoulderLength As Double, clr As Double

        'Get base values
        ChestCir = BaseValues(modEnumerations.Measurements.OChest)
        Cb = BaseValues(modEnumerations.Measurements.CenterBack)
        BWidth = BaseValues(modEnumerations.Measurements.BackWidth)
        NeckCir = BaseValues(modEnumerations.Measurements.OmNeckCir)
        WaistCir = BaseValues(modEnumerations.Measurements.OWaistCir)
        HipCir = BaseValues(modEnumerations.Measurements.OHipCir)
        CrotchLength = BaseValues(modEnumerations.Measurements.CrotchLength)
        Dim dHeight As Double = BaseValues(modEnumerations.Measurements.Height)
        ShWrist = BaseValues(modEnumerations.Measurements.ShWrist)
        BicepCir = BaseValues(modEnumerations.Measurements.BicepCir)

        'Calcualted Fitting Values
        Cf = Cb - 1.5
        FWidth = BWidth - 0.5
        BSlope = Cb + 1.5
        FSlope = Cf + 3
        ShLth = System.Math.Round(((FWidth - NeckCir / 3.14159265358979) / 2) - 0.625, 2)
        ' With Cf 14.5 and ChestCir 40: BustDepth 10.15, BustApex 8 and Underbust 34.
        BustDepth = System.Math.Round(Cf * 0.7, 2)
        BustApex = System.Math.Round(ChestCir * 0.2, 2)
        Underbust = ChestCir - 6
        Outseam = System.Math.Round(dHeight - (Cb - 8), 2)
        HipDepth = System.Math.Round((Outseam / 3.8) * 0.6, 2)
        KneeDepth = System.Math.Round(Outseam / 2, 2)
        Crotch = System.Math.Round((CrotchLength - (HipCir * 0.125)) / 1.95, 2)
        WristCir = BicepCir / 2
        FShHt = System.Math.Round(Math.Sqrt(System.Math.Pow(FSlope, 2) - System.Math.Pow(FWidth / 2, 2)), 2)
        Ff = Cf + 2.75
        FSw = FWidth / 2
        clr = Ff - FShHt
        BackShoulderLength = (System.Math.Pow(ShLth, 2)) - (System.Math.Pow(clr, 2))
        FShRise = System.Math.Round(FSw - Math.Sqrt(BackShoulderLength), 2)
        Depth = (Cf / 3) * 2
        CbWaist = Depth + 1 - (Cb / 2)
        BShHt = System.Math.Round(CbWaist + Math.Sqrt(System.Math.Pow(BSlope, 2) - System.Math.Pow(BWidth / 2, 2)), 2)

    End Sub

    ''' <summary>
    ''' Client counterpart of GetMenBaseValues, with the same formulas applied to ClientValues.
    ''' </summary>
    Friend Sub GetMenClientValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double, ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double, ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double, ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double, ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double, ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double, ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double, ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        Dim BackShoulderLength As Double, clr As Double

        ' Get client values
        ChestCir = ClientValues(modEnumerations.Measurements.OChest)
        Cb = ClientValues(modEnumerations.Measurements.CenterBack)
        BWidth = ClientValues(modEnumerations.Measurements.BackWidth)
        NeckCir = ClientValues(modEnumerations.Measurements.OmNeckCir)
        WaistCir = ClientValues(modEnumerations.Measurements.OWaistCir)
        HipCir = ClientValues(modEnumerations.Measurements.OHipCir)
        CrotchLength = ClientValues(modEnumerations.Measurements.CrotchLength)
        Dim dHeight As Double = ClientValues(modEnumerations.Measurements.Height)
        ShWrist = ClientValues(modEnumerations.Measurements.ShWrist)
        BicepCir = ClientValues(modEnumerations.Measurements.BicepCir)

        'Calculted Fitting Values
        Cf = Cb - 1.5
        FWidth = BWidth - 0.5
        BSlope = Cb + 1.5
        FSlope = Cf + 3
        ShLth = System.Math.Round(((FWidth - NeckCir / 3.14159265358979) / 2) - 0.625, 2)
        BustDepth = System.Math.Round(Cf * 0.7, 2)
        BustApex = System.Math.Round(ChestCir * 0.2, 2)
        Underbust = ChestCir - 6
        Outseam = System.Math.Round(dHeight - (Cb - 8), 2)
        HipDepth = System.Math.Round((Outseam / 3.8) * 0.6, 2)
        KneeDepth = System.Math.Round(Outseam / 2, 2)
        Crotch = System.Math.Round((CrotchLength - (HipCir * 0.125)) / 1.95, 2)
        WristCir = BicepCir / 2
        FShHt = System.Math.Round(Math.Sqrt(System.Math.Pow(FSlope, 2) - System.Math.Pow(FWidth / 2, 2)), 2)
        Ff = Cf + 2.75
        FSw = FWidth / 2
        clr = Ff - FShHt
        BackShoulderLength = (System.Math.Pow(ShLth, 2)) - (System.Math.Pow(clr, 2))
        FShRise = System.Math.Round(FSw - Math.Sqrt(BackShoulderLength), 2)
        Depth = (Cf / 3) * 2
        CbWaist = Depth + 1 - (Cb / 2)
        BShHt = System.Math.Round(CbWaist + Math.Sqrt(System.Math.Pow(BSlope, 2) - System.Math.Pow(BWidth / 2, 2)), 2)

    End Sub

    ''' <summary>
    ''' Children's version on BaseValues. BSlope is Cb + 1, the bust values and Underbust are
    ''' derived as in the men's routines, and a negative BackShoulderLength is replaced before its
    ''' square root is taken.
    ''' </summary>
    Friend Sub GetChildrenBaseValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double, ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double, ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double, ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double, ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double, ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double, ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double, ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        Dim BackShoulderLength As Double, clr As Double

        'Get base values
        ChestCir = BaseValues(modEnumerations.Measurements.OChest)
        Cb = BaseValues(modEnumerations.Measurements.CenterBack)
        BWidth = BaseValues(modEnumerations.Measurements.BackWidth)
        NeckCir = BaseValues(modEnumerations.Measurements.OmNeckCir)
        WaistCir = BaseValues(modEnumerations.Measurements.OWaistCir)
        HipCir = BaseValues(modEnumerations.Measurements.OHipCir)
        CrotchLength = BaseValues(modEnumerations.Measurements.CrotchLength)
        Dim dHeight As Double = BaseValues(modEnumerations.Measurements.Height)
        ShWrist = BaseValues(modEnumerations.Measurements.ShWrist)
        BicepCir = BaseValues(modEnumerations.Measurements.BicepCir)

        'Calcualted Fitting Values
        Underbust = ChestCir - 6
        Outseam = System.Math.Round(dHeight - (Cb - 8), 2)
        HipDepth = System.Math.Round((Outseam / 3.8) * 0.6, 2)
        KneeDepth = System.Math.Round(Outseam / 2, 2)
        Crotch = System.Math.Round((CrotchLength - (HipCir * 0.125)) / 1.95, 2)
        WristCir = BicepCir / 2
        Cf = Cb - 1.5
        BSlope = Cb + 1
        FWidth = BWidth - 0.5
        ShLth = System.Math.Round(((FWidth - NeckCir / 3.14159265358979) / 2) - 0.625, 2)
        BustDepth = System.Math.Round(Cf * 0.7, 2)
        BustApex = System.Math.Round(ChestCir * 0.2, 2)
        FShHt = System.Math.Round(Math.Sqrt(System.Math.Pow(FSlope, 2) - System.Math.Pow(FWidth / 2, 2)), 2)
        Ff = Cf + 2.75
        FSw = FWidth / 2
        clr = Ff - FShHt
        ' Rounded to 2 places before the sign check, unlike the adult routines.
        BackShoulderLength = System.Math.Round((System.Math.Pow(ShLth, 2)) - (System.Math.Pow(clr, 2)), 2)
        ' Example: ShLth 2 and clr 2.5 give 4 - 6.25 = -2.25, replaced by 0.5, so FShRise becomes
        ' FSw - 0.71 rather than NaN.
        If BackShoulderLength < 0 Then BackShoulderLength = 0.5
        FShRise = System.Math.Round(FSw - Math.Sqrt(BackShoulderLength), 2)
        Depth = (Cf / 3) * 2
        CbWaist = Depth + 1 - (Cb / 2)
        BShHt = System.Math.Round(CbWaist + Math.Sqrt(System.Math.Pow(BSlope, 2) - System.Math.Pow(BWidth / 2, 2)), 2)

    End Sub

    ''' <summary>
    ''' Client counterpart of GetChildrenBaseValues, with the same formulas and the same 0.5
    ''' substitute applied to ClientValues.
    ''' </summary>
    Friend Sub GetChildrenClientValues(ByRef Cf As Double, ByRef FWidth As Double, ByRef FSlope As Double, ByRef ShLth As Double, ByRef ChestCir As Double, ByRef Underbust As Double, ByRef BustDepth As Double, ByRef BustApex As Double, ByRef Cb As Double, ByRef BWidth As Double, ByRef BSlope As Double, ByRef NeckCir As Double, ByRef WaistCir As Double, ByRef Outseam As Double, ByRef HipCir As Double, ByRef HipDepth As Double, ByRef KneeDepth As Double, ByRef Crotch As Double, ByRef ShWrist As Double, ByRef BicepCir As Double, ByRef WristCir As Double, ByRef FShHt As Double, ByRef BShHt As Double, ByRef Ff As Double, ByRef FSw As Double, ByRef FShRise As Double, ByRef Depth As Double, ByRef CbWaist As Double, ByRef CrotchLength As Double)

        Dim BackShoulderLength As Double, clr As Double

        'Get client values
        ChestCir = ClientValues(modEnumerations.Measurements.OChest)
        Cb = ClientValues(modEnumerations.Measurements.CenterBack)
        BWidth = ClientValues(modEnumerations.Measurements.BackWidth)
        NeckCir = ClientValues(modEnumerations.Measurements.OmNeckCir)
        WaistCir = ClientValues(modEnumerations.Measurements.OWaistCir)
        HipCir = ClientValues(modEnumerations.Measurements.OHipCir)
        CrotchLength = ClientValues(modEnumerations.Measurements.CrotchLength)
        Dim dHeight As Double = ClientValues(modEnumerations.Measurements.Height)
        ShWrist = ClientValues(modEnumerations.Measurements.ShWrist)
        BicepCir = ClientValues(modEnumerations.Measurements.BicepCir)

        'Calcualted Fitting Values
        Underbust = ChestCir - 6
        Outseam = System.Math.Round(dHeight - (Cb - 8), 2)
        HipDepth = System.Math.Round((Outseam / 3.8) * 0.6, 2)
        KneeDepth = System.Math.Round(Outseam / 2, 2)
        Crotch = System.Math.Round((CrotchLength - (HipCir * 0.125)) / 1.95, 2)
        WristCir = BicepCir / 2
        Cf = Cb - 1.5
        BSlope = Cb + 1
        FWidth = BWidth - 0.5
        ShLth = System.Math.Round(((FWidth - NeckCir / 3.14159265358979) / 2) - 0.625, 2)
        BustDepth = System.Math.Round(Cf * 0.7, 2)
        BustApex = System.Math.Round(ChestCir * 0.2, 2)
        FShHt = System.Math.Round(Math.Sqrt(System.Math.Pow(FSlope, 2) - System.Math.Pow(FWidth / 2, 2)), 2)
        Ff = Cf + 2.75
        FSw = FWidth / 2
        clr = Ff - FShHt
        BackShoulderLength = System.Math.Round((System.Math.Pow(ShLth, 2)) - (System.Math.Pow(clr, 2)), 2)
        If BackShoulderLength < 0 Then BackShoulderLength = 0.5
        FShRise = System.Math.Round(FSw - Math.Sqrt(BackShoulderLength), 2)
        Depth = (Cf / 3) * 2
        CbWaist = Depth + 1 - (Cb / 2)
        BShHt = System.Math.Round(CbWaist + Math.Sqrt(System.Math.Pow(BSlope, 2) - System.Math.Pow(BWidth / 2, 2)), 2)

    End Sub

    ''' <summary>
    ''' Writes text labels near the middle of each piece marked in gbPatternSelected, stacked
    ''' downward. The order is client name when gbClientNameFlag is set, each gsPatternLabels entry,
    ''' then the piece name when gbIncludePieceNames is set. A piece is found by the tag prefix i +
    ''' 10, which matches the tag AlterPattern gave its copies while giPieceCounter ran from 0 in
    ''' step with i. With no error handler here, an exception goes to the caller's Catch.
    ''' </summary>
    Friend Sub AddLabels()

        Dim i, lJ As Integer
        Dim bStat As Boolean
        Dim lEntityHandle As Long, lSelected As Long
        Dim dLineSpacing As Double
        Dim ptP1, ptP2 As New Point2d
        Dim iPieceNum As Integer
        Dim pt3AD As New Point2d

        ' Spacing comes from the text height of frmAlter.CAD1, not gActiveCAD; each label line
        ' steps down by that height plus 0.1.
        dLineSpacing = CType(frmAlter.CAD1.GetTextHeight(-1), Double)

        'For each piece
        For i = 0 To udtPatterns.NumPieces - 1
            If gbPatternSelected(i) Then

                'Select entities for this piece
                bStat = gActiveCAD.First(lEntityHandle)
                ' Entities are added to the selection without clearing it first. StartAlterations
                ' calls DeSelectAll before AddLabels, and the selection is cleared again after
                ' each piece.
                Do While bStat
                    lSelected = gActiveCAD.GetXData(lEntityHandle, modEnumerations.EXtendedData.XDataLayer)
                    ' Same two-digit prefix read as SelectPieces: tag 1243 gives 12, which is
                    ' piece i = 2. Every entity carrying the tag is selected.
                    iPieceNum = Mid(lSelected, 1, 2)
                    If iPieceNum = i + 10 Then gActiveCAD.SetSelected(lEntityHandle, True)
                    bStat = gActiveCAD.Next(lEntityHandle)
                Loop

                ' A piece with no tagged entities gets no labels.
                If gActiveCAD.IsAnythingSelected() Then
                    gActiveCAD.ZoomSelectedTool()

                    ' GetCurrentZoomBP returns two corner points, and their midpoint is the first
                    ' label position. Example: corners (0, 0) and (20, 30) give (10, 15).
                    GetCurrentZoomBP(ptP1, ptP2)
                    pt3AD.X = ptP1.X + ((ptP2.X - ptP1.X) / 2)
                    pt3AD.Y = ptP1.Y + ((ptP2.Y - ptP1.Y) / 2)

                    gActiveCAD.DeSelectAll()   'DeSelect all objects

                    'Label client name
                    If gbClientNameFlag Then
                        ' The client-name label is tagged and put on layer 43 only when Last
                        ' succeeds, and only then does the position step down.
                        AddTextBP(pt3AD, gsClientNames(giClientCounter))
                        bStat = gActiveCAD.Last(lEntityHandle)
                        ' & binds after +, so i = 2 gives 12 & 43, the text 1243, converted to
                        ' 1243: the same form of tag AlterPattern writes.
                        lSelected = CInt(i + 10 & 43)
                        If bStat Then
                            gActiveCAD.SetXData(lEntityHandle, modEnumerations.EXtendedData.XDataLayer, lSelected)
                            gActiveCAD.SetXData(lEntityHandle, 1, 43)
                            gActiveCAD.SetLayer(lEntityHandle, 43)
                            ' With a text height of 0.5, each line moves down 0.6: 15, then 14.4,
                            ' then 13.8.
                            pt3AD.Y = pt3AD.Y - (dLineSpacing + 0.1)
                        End If
                    End If

                    'Add the labels
                    For lJ = 0 To giLabelCount - 1
                        ' Each entry from 0 to giLabelCount - 1 gets its own line; with
                        ' giLabelCount 0, none is written.
                        AddTextBP(pt3AD, gsPatternLabels(lJ))
                        bStat = gActiveCAD.Last(lEntityHandle)
                        lSelected = CInt(i + 10 & 43)
                        If bStat Then
                            ' These labels write the tag to XData slot 0 and 43 to slot 1, whereas
                            ' the client-name label wrote its tag through XDataLayer.
                            gActiveCAD.SetXData(lEntityHandle, 0, lSelected)
                            gActiveCAD.SetXData(lEntityHandle, 1, 43)
                        End If
                        gActiveCAD.SetLayer(lEntityHandle, 43)
                        pt3AD.Y = pt3AD.Y - (dLineSpacing + 0.1)
                    Next lJ

                    'Include piece names as labels
                    If gbIncludePieceNames Then
                        ' The piece name is looked up by i, the same index used for
                        ' gbPatternSelected.
                        AddTextBP(pt3AD, udtPatterns.PieceNames(i))

                        bStat = gActiveCAD.Last(lEntityHandle)
                        lSelected = CInt(i + 10 & 43)
                        If bStat Then
                            gActiveCAD.SetXData(lEntityHandle, 0, lSelected)
                            gActiveCAD.SetXData(lEntityHandle, 1, 43)
                        End If
                        gActiveCAD.SetLayer(lEntityHandle, 43)
                        pt3AD.Y = pt3AD.Y - (dLineSpacing + 0.1)
                    End If 'PieceNamesCheck

                End If 'Anything Selected

            End If
        Next i

    End Sub

End Module
