Imports CADEngine.NET

Module modConvertPatterns
    Dim sMsg As String

    Friend Sub UngroupPatterns(gCAD As CADControl)
        gCAD.SetPreviewMode(False)

        ' Force-explode is never switched back off here, so it stays on for later operations.
        gCAD.SetForceExplode(True)         'Needed to explode symbols

        ' The explode acts only on the current selection. With nothing selected, nothing is
        ' exploded and none of the cleanup runs.
        If gCAD.IsAnythingSelected() Then
            gCAD.ExplodeTool()
            gCAD.PurgeErased()
            gCAD.UnloadUnusedSymbolDefinitions()
            gCAD.DeSelectAll()

            ' These scans cover every entity in the drawing, not only the ones just exploded.
            ' Anything invalid or empty anywhere gets erased.
            DeleteInvalidObjects()
            DeleteEmptySymbolDefinitions()

        End If

    End Sub

    Friend Sub MirrorPiece(lLayerNum As Integer, dpP0 As Point2d, dpP1 As Point2d)
        Try

            gActiveCAD.SetPreviewMode(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            ' bFound is False only when the layer is empty. In that case no mirroring is done, but
            ' the filter is still reset below.
            Dim bFound As Boolean = gActiveCAD.SelectAll()             'Select everything on this layer

            'Remove any text I might have accidentally mirrored
            DeselectMirrorText()

            If bFound = True Then
                MirrorSelectedBP(dpP0, dpP1, True)
            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fold labels are erased outright so they do not end up doubled on the mirrored half. All
    ''' other text is only deselected, so it stays but is not mirrored. Only the exact strings
    ''' listed are matched.
    ''' </summary>
    Friend Sub DeselectMirrorText()
        Dim CurrentEntHandle As Long = -1
        Dim lKind As Long

        If gActiveCAD.FirstSelected(CurrentEntHandle) Then
            ' The loop ends only when NextSelected writes -1 into the handle. Its return value is
            ' ignored.
            Do While CurrentEntHandle <> -1
                lKind = gActiveCAD.GetKind(CurrentEntHandle)
                If (lKind = geKind.kText) Then
                    Dim sText As String = gActiveCAD.GetTextString(CurrentEntHandle)
                    If sText = "Foldline" Or sText = "Place On Fold" Or sText = "Place on Fold" Or sText = "Fold Line" Then
                        gActiveCAD.SetErased(CurrentEntHandle, True)
                    Else
                        gActiveCAD.SetSelected(CurrentEntHandle, False)
                    End If
                End If

                gActiveCAD.NextSelected(CurrentEntHandle)
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Turns each non-empty layer from 100 to 300 inclusive into one symbol named after the layer
    ''' number. For example, layer 125 becomes block "125". Empty layers are skipped.
    ''' </summary>
    Friend Sub CreateBlocks(gCAD As CADControl)
        Dim bFound As Boolean
        Dim iLayer As Integer
        Dim lEHandle As Long    'The newly created symbol

        Try
            For iLayer = 100 To 300
                gCAD.DeSelectAll()
                bFound = gCAD.GetLayerHasData(iLayer)
                If bFound = True Then
                    gCAD.SetLayer(-1, iLayer)
                    bFound = gCAD.SetSelectionFilter(-1, iLayer, -1, -1, -1)
                    gCAD.SetSelectionFilterActive(True)
                    bFound = gCAD.SelectAll()             'Select everything on this layer

                    gActiveCAD.UnloadUnusedSymbolDefinitions()       'IMPORTANT----- must be done prior to creating a symbol

                    Dim sBlockName As String
                    sBlockName = iLayer.ToString
                    bFound = gCAD.SymbolCreateAutoRefPoint(sBlockName)

                    If bFound = True Then
                        ' The definition is kept explodable so that UngroupPatterns and
                        ' ExplodeSymbols can break the block apart again.
                        gCAD.SetDoNotExplodeDef(sBlockName, False)

                        'Set the symbol invisible to the pattern makers
                        bFound = gActiveCAD.Last(lEHandle)
                        If bFound Then
                            ' The new symbol is taken to be the last entity. Its slot 0 is set to
                            ' 201 (XDataWDF), which IsFileWDFFile relies on.
                            gActiveCAD.SetXData(lEHandle, 0, 201)
                        End If
                    End If

                    gCAD.ClearSelectionFilter()
                    gCAD.SetSelectionFilterActive(False)

                    gCAD.DeSelectAll()

                End If
            Next iLayer

            gCAD.ZoomAllTool()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This is the single-layer form of CreateBlocks. The view is zoomed even when the layer turns
    ''' out to be empty.
    ''' </summary>
    Friend Sub BlockLayer(lyLayer As Long, gCAD As CADControl)
        Dim bFound As Boolean
        Dim lEHandle As Long    'The newly created symbol

        Try
            gCAD.DeSelectAll()
            bFound = gCAD.GetLayerHasData(lyLayer)
            If bFound = True Then
                gCAD.SetLayer(-1, lyLayer)
                bFound = gCAD.SetSelectionFilter(-1, lyLayer, -1, -1, -1)
                gCAD.SetSelectionFilterActive(True)
                bFound = gCAD.SelectAll()             'Select everything on this layer

                gActiveCAD.UnloadUnusedSymbolDefinitions()       'IMPORTANT----- must be done prior to creating a symbol

                Dim sBlockName As String
                sBlockName = lyLayer.ToString
                bFound = gCAD.SymbolCreateAutoRefPoint(sBlockName)

                If bFound = True Then
                    gCAD.SetDoNotExplodeDef(sBlockName, False)

                    'Set the symbol invisible to the pattern makers
                    bFound = gActiveCAD.Last(lEHandle)
                    If bFound Then
                        gActiveCAD.SetXData(lEHandle, 0, 201)
                    End If
                End If

                gCAD.ClearSelectionFilter()
                gCAD.SetSelectionFilterActive(False)

                gCAD.DeSelectAll()

            End If

            gCAD.ZoomAllTool()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True as soon as one valid entity is not a symbol. It returns False when every valid
    ''' entity is a symbol or the drawing is empty. Invalid entities are ignored.
    ''' </summary>
    Friend Function CheckForAllBlocks(gCAD As CADControl) As Boolean
        Dim lEHandle As Long
        Dim bFound As Boolean
        Dim NotAllBlocks As Boolean

        lEHandle = -1
        gCAD.DeSelectAll()

        'Retrieve the first object in the current file
        bFound = gCAD.First(lEHandle)

        While bFound = True
            Dim iKind As Long = gCAD.GetKind(lEHandle)

            'Only check valid objects
            If gCAD.IsValid(lEHandle) = True Then

                'Disregard stuff that can't be made into symbols..see mini-chart in the library html help file
                If Not (iKind = geKind.kSymbol) Then
                    NotAllBlocks = True
                    Exit While
                End If
            End If

            'Retrieve the next object in the current file
            bFound = gCAD.Next(lEHandle)
        End While

        Return NotAllBlocks
    End Function

    ''' <summary>
    ''' When nothing is selected, the whole drawing is exploded. Force-explode stays on afterwards.
    ''' </summary>
    Friend Sub ExplodeSymbols()

        gActiveCAD.SetForceExplode(True)

        'build the selection set to explode
        If Not (gActiveCAD.IsAnythingSelected()) Then
            gActiveCAD.SelectAll()
        End If

        If gActiveCAD.IsAnythingSelected() Then
            gActiveCAD.ExplodeTool()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            gActiveCAD.RedrawTool()
        End If
    End Sub

    ''' <summary>
    ''' Invalid entities are marked by selecting them, and all of them are erased in one go at the
    ''' end. Any selection present on entry is cleared first. Messages appear only while
    ''' glCurrUserTool is 1071, so calls from UngroupPatterns are silent otherwise.
    ''' </summary>
    Friend Sub DeleteInvalidObjects()
        Const lMaxArc As Double = 10000     'Max length of arc to be considered valid
        Dim lCurrentEntHandle As Long       'The original Entity we are dealing with
        Dim bFound As Boolean
        Dim lEKind As Long
        Dim dLength As Double
        Dim dpPnt0 As Point2d
        Dim iPoint As Integer
        Dim iNumInvalid As Integer
        Dim bSuccess As Boolean             'Keeps track of subroutine success
        Const lMinArc As Double = 0.15      'Min length of arc to be considered valid

        Try

            lCurrentEntHandle = -1
            iNumInvalid = 0
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.First(lCurrentEntHandle)
            While bFound = True

                'The object type
                lEKind = gActiveCAD.GetKind(lCurrentEntHandle)

                Select Case lEKind

                    Case geKind.kArc, geKind.kLine, geKind.kCircle, geKind.kEllipse, geKind.kEllipseArc, geKind.kDiam, geKind.kPolar, geKind.kRadial            'Note that a polar can be a very small dimension....
                        'Examine the Line and Arc length
                        Call gActiveCAD.EntityLength(lCurrentEntHandle, dLength)

                        'If arc length too long (10000), its probably bogus, so delete it
                        If dLength < lMinArc Or dLength > lMaxArc Then
                            bSuccess = gActiveCAD.SetSelected(lCurrentEntHandle, True)
                            iNumInvalid = iNumInvalid + 1
                        End If
                    Case geKind.kSpline, geKind.kFitPoints, geKind.kSymbol, geKind.kDefAttr

                        'Check the critical points for NaN state  (I found that the GetPoint always returns a 0 if it is not a NaN, so I am combining it with an IsInvalid of the WDF file.
                        'The spline, fitpoints, polyline, and shape get wonky points
                        'The symbol gets a lot of points..has to be NaN also because opening it in CADIT gives an invalid state for some of these specific pats, and when you purge invalid it doesnt delete them
                        For iPoint = 0 To 2    'I found that on symbol for sure

                            Call GetPointBP(lCurrentEntHandle, iPoint, dpPnt0)     'I found that GetPoint0 doesnt always get it, so forced it to point 1
                            ' Only X is checked. An entity with a NaN Y but a valid X survives.
                            If Double.IsNaN(dpPnt0.X) Then
                                bSuccess = gActiveCAD.SetSelected(lCurrentEntHandle, True)
                                iNumInvalid = iNumInvalid + 1
                                Exit For
                            End If
                        Next iPoint

                    ' Text, double lines, polylines and any kind not listed are left untouched.
                    Case geKind.kText, geKind.kDoubleLine, geKind.kPolyLine

                End Select

                bFound = gActiveCAD.Next(lCurrentEntHandle)

            End While

            If gActiveCAD.IsAnythingSelected Then
                bSuccess = gActiveCAD.EraseSelected
                ' Purging after the erase removes the entities for good, not just hides them.
                gActiveCAD.PurgeErased()
                If glCurrUserTool = 1071 Then
                    If bSuccess Then
                        sMsg = CStr(iNumInvalid) & " invalid objects erased."
                        Call CustomBox(sMsg, 1)
                    End If
                End If

                bSuccess = gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Else
                If glCurrUserTool = 1071 Then
                    sMsg = "No invalid objects were found."
                    Call CustomBox(sMsg, 1)
                End If
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors are logged without a dialog, so a batch cleanup is not stopped by a message
            ' box.
            Call GeneralErrorNoDialog(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A symbol counts as empty when both corners of its extents are the same point, as with extents
    ''' (0,0)-(0,0); one whose extents run from (-2,-3) to (2,3) does not.
    ''' </summary>
    Friend Sub DeleteEmptySymbolDefinitions()
        Dim bFound As Boolean
        Dim lCurrentEntHandle As Long
        Dim iNumEmptySymbols As Integer
        Dim lEKind As Long
        Dim bSuccess As Boolean
        Dim dpPnt0, dpPnt1 As Point2d

        Try

            lCurrentEntHandle = -1
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.First(lCurrentEntHandle)

            While bFound = True

                'The object type
                lEKind = gActiveCAD.GetKind(lCurrentEntHandle)

                If lEKind = geKind.kSymbol Then
                    Call gActiveCAD.GetEntityExtents(lCurrentEntHandle, dpPnt0.X, dpPnt0.Y, dpPnt1.X, dpPnt1.Y)
                    If (dpPnt0.X = dpPnt1.X) And (dpPnt0.Y = dpPnt1.Y) Then
                        bSuccess = gActiveCAD.SetSelected(lCurrentEntHandle, True)      'This one will delete it even if not erased as a block
                        iNumEmptySymbols = iNumEmptySymbols + 1
                    End If
                End If

                bFound = gActiveCAD.Next(lCurrentEntHandle)
            End While

            If gActiveCAD.IsAnythingSelected Then
                bSuccess = gActiveCAD.EraseSelected
                If bSuccess Then
                    sMsg = CStr(iNumEmptySymbols) & " empty symbols were erased."
                    ' This message is shown whatever tool is active, unlike the messages in
                    ' DeleteInvalidObjects.
                    Call CustomBox(sMsg, 1)
                End If

                gActiveCAD.PurgeErased()

                bSuccess = gActiveCAD.DeSelectAll()
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(strProcName, ex)
        End Try
    End Sub

End Module
