''' <summary>
''' Prepares pattern drawings for conversion by exploding symbols, mirroring a piece, grouping layer
''' contents into symbols and erasing degenerate entities. Most routines run the same sequence on
''' the engine: clear the selection, point the current layer and selection filter at one layer,
''' SelectAll, act on the selection, then clear the filter and deselect. UngroupPatterns explodes
''' first and then chains DeleteInvalidObjects and DeleteEmptySymbolDefinitions, which walk every
''' entity, select what they flag and erase it in one call. Some routines act on a passed gCAD
''' control and others on the shared gActiveCAD.
''' </summary>
Module modConvertPatterns

    Private sMsg As String

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name: UngroupPatterns
    '   Date: 5/25/99
    '   Desc: Explodes an existing symbol.
    '   Args: objects at the top level        
    '   Called: From the New Doc Wizard
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub UngroupPatterns(ByVal gCAD As CADEngine.NET.CADControl)

        ' Preview is switched off and not switched back on here, and force-explode stays on after
        ' the call.
        gCAD.SetPreviewMode(False)
        gCAD.SetForceExplode(True)

        'If Something is Selected then Explode
        If gCAD.IsAnythingSelected() Then
            ' Only what the caller already selected is exploded; with nothing selected, the purge
            ' and both cleanup routines are skipped as well.
            gCAD.ExplodeTool()
            ' Purging and unloading run while the exploded pieces are still selected; DeSelectAll
            ' afterwards hands the cleanup routines an empty selection.
            gCAD.PurgeErased()
            gCAD.UnloadUnusedSymbolDefinitions()
            gCAD.DeSelectAll()
            ' Runs after the explode, so the entities it produced are checked: short or overlong
            ' curves and entities with an undefined first point go first, then symbols whose
            ' extents collapse to a point.
            DeleteInvalidObjects()
            DeleteEmptySymbolDefinitions()
        End If

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name: MirrorPiece
    '   Date: 4/26/00
    '   Desc: This sub will mirror the geometry on the mirror line layer.
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub MirrorPiece(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Try

            Dim bRetVal As Boolean

            ' Preview stays off for the whole edit and is turned back on at the end, leaving it on
            ' even if it was off on entry.
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            ' The current layer and the selection filter both target lLayerNum, so SelectAll below
            ' picks up only that layer's entities.
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            ' bRetVal records the SelectAll result before DeselectMirrorText runs, so
            ' MirrorSelectedBP is still called even if that routine leaves nothing selected.
            bRetVal = gActiveCAD.SelectAll()

            ' Text labels on the layer are taken out of the selection before mirroring, and the
            ' fold labels are erased.
            DeselectMirrorText()

            If bRetVal Then
                MirrorSelectedBP(dpP0, dpP1, True)
            End If

            ' The filter is cleared and disabled before deselecting, so later SelectAll calls
            ' elsewhere are not limited to this layer.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            ' GeneralError receives this method's name, read by reflection, together with the
            ' exception.
            GeneralError(sProcName, ex)
        End Try
    End Sub


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name: DeselectMirrorText
    '   Date: 4/26/00
    '   Desc: The WDF file has text on the Mirror layer that includes "Foldline"
    '   and "Place on Fold", this text should not be mirrored.        
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DeselectMirrorText()

        Dim lEHandle As Long
        Dim lEKind As Long
        Dim lLoopCount As Integer
        Dim iSelCount As Integer
        Dim bRetVal As Boolean
        Dim sText As String

        ' The loop runs while FirstSelected and NextSelected return True, so an empty selection
        ' skips it entirely.
        lEHandle = -1

        bRetVal = gActiveCAD.FirstSelected(lEHandle)
        While bRetVal = True
            ' Only kind 7 entities are examined, through GetTextString; every other kind stays
            ' selected for mirroring.
            lEKind = gActiveCAD.GetKind(lEHandle)
            'Check for texts on mirror line
            If lEKind = 7 Then
                sText = gActiveCAD.GetTextString(lEHandle)
                ' Exact matches of the four fold labels are erased outright rather than just
                ' deselected; any other kind 7 text is deselected and stays unmirrored.
                If sText = "Foldline" Or sText = "Place On Fold" Or _
                    sText = "Place on Fold" Or sText = "Fold Line" Then
                    gActiveCAD.SetErased(lEHandle, True)
                Else
                    gActiveCAD.SetSelected(lEHandle, False)
                End If
            End If
            bRetVal = gActiveCAD.NextSelected(lEHandle)
        End While

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name: CreateBlocks
    '   Date: December 16, 2003
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub CreateBlocks(ByVal gCAD As CADEngine.NET.CADControl)
        Dim bExists As Boolean
        Dim n As Integer
        Dim sBlockName As String
        Dim lEHAndle As Long = -1

        Try
            ' Layers 100 through 300 inclusive are scanned, 201 in all, and layers without data
            ' are skipped.
            For n = 100 To 300
                ' Clearing the selection at the top of each pass keeps one layer's entities out of
                ' the next layer's symbol.
                gCAD.DeSelectAll()
                bExists = gCAD.GetLayerHasData(n)
                If bExists Then
                    gCAD.SetLayer(-1, n)
                    bExists = gCAD.SetSelectionFilter(-1, n, -1, -1, -1)
                    gCAD.SetSelectionFilterActive(True)
                    bExists = gCAD.SelectAll()

                    ' This unload and the Last and SetXData calls below go to gActiveCAD, while
                    ' the rest of the loop works on the gCAD argument.
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    sBlockName = CStr(n)
                    ' The symbol is named after the layer number, so layer 125 gives "125"; the
                    ' tagging below runs only when creation reports success.
                    bExists = gCAD.SymbolCreateAutoRefPoint(sBlockName)

                    If bExists Then
                        gCAD.SetDoNotExplodeDef(sBlockName, False)
                        ' The entity Last returns gets XDataWDF in XData slot 0, the slot and
                        ' value IsFileWDFFile searches for to recognise a WDF document.
                        bExists = gActiveCAD.Last(lEHAndle)
                        If bExists Then
                            gActiveCAD.SetXData(lEHAndle, 0, XDataWDF)
                        End If
                    End If

                    ' Each pass ends with no filter and an empty selection, so the state after the
                    ' loop matches the state before it.
                    gCAD.ClearSelectionFilter()
                    gCAD.SetSelectionFilterActive(False)
                    gCAD.DeSelectAll()
                End If
            Next

            gCAD.ZoomAllTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, ex)
        End Try
    End Sub


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name: BlockLayer
    '   Date: December 16, 2003
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub BlockLayer(ByVal lyLayer As Long, ByVal gCAD As CADEngine.NET.CADControl)
        Dim bExists As Boolean
        Dim sBlockName As String
        Dim lEHAndle As Long = -1

        Try

            ' Does the same work as one pass of the CreateBlocks loop for the single layer
            ' lyLayer, then zooms to all whether or not the layer had data.
            gCAD.DeSelectAll()
            bExists = gCAD.GetLayerHasData(lyLayer)
            If bExists Then
                    gCAD.SetLayer(-1, lyLayer)
                    bExists = gCAD.SetSelectionFilter(-1, lyLayer, -1, -1, -1)
                    gCAD.SetSelectionFilterActive(True)
                    bExists = gCAD.SelectAll()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    sBlockName = CStr(lyLayer)
                    bExists = gCAD.SymbolCreateAutoRefPoint(sBlockName)

                    If bExists Then
                        gCAD.SetDoNotExplodeDef(sBlockName, False)
                        bExists = gActiveCAD.Last(lEHAndle)
                        If bExists Then
                            gActiveCAD.SetXData(lEHAndle, 0, XDataWDF)
                        End If
                    End If

                    gCAD.ClearSelectionFilter()
                    gCAD.SetSelectionFilterActive(False)
                    gCAD.DeSelectAll()
            End If

            gCAD.ZoomAllTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Function CheckForAllBlocks(ByVal gCAD As CADEngine.NET.CADControl) As Boolean

        Dim bRetVal As Boolean
        Dim bNeedsConversion As Boolean
        Dim eHandle As Long = -1
        Dim eKind As Long

        ' Returns True at the first valid entity whose kind is not 14; an empty drawing, or one
        ' holding only kind 14 and invalid entities, returns False.
        gCAD.DeSelectAll()
        bRetVal = gCAD.First(eHandle)
        While bRetVal
            eKind = gCAD.GetKind(eHandle)

            If gCAD.IsValid(eHandle) Then
                If eKind <> 14 Then
                    bNeedsConversion = True
                    Exit While
                End If
            End If

            bRetVal = gCAD.Next(eHandle)

        End While

        Return bNeedsConversion

    End Function

    Friend Sub ExplodeSymbols()
        ' Force-explode is left on after this call.
        gActiveCAD.SetForceExplode(True)
        ' With no selection the whole drawing is selected, so a bare call explodes everything,
        ' while an existing selection limits the explode to it.
        If Not (gActiveCAD.IsAnythingSelected) Then
            gActiveCAD.SelectAll()
        End If
        ' Checked again so that an empty drawing skips the explode.
        If gActiveCAD.IsAnythingSelected Then
            gActiveCAD.ExplodeTool()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            gActiveCAD.RedrawTool()
        End If
    End Sub

    Friend Sub DeleteInvalidObjects()

        Dim lEHandle As Long = -1
        Dim lEKind As Long
        Dim bRetVal As Boolean
        Dim dLen As Double
        Dim dpFirst As Point2d
        Dim X As Integer
        Dim iSelCount As Integer = 0

        Try
            'First check for short and invalid arcs and draw objects.
            bRetVal = gActiveCAD.First(lEHandle)

            'Turn off selection;
            gActiveCAD.DeSelectAll()

            ' Iteration starts from the handle First returned before the selection was cleared;
            ' each flagged entity is selected and counted, and everything selected is erased in
            ' one call afterwards.
            While bRetVal
                lEKind = gActiveCAD.GetKind(lEHandle)
                Select Case lEKind
                    Case 1, 3, 8
                        gActiveCAD.EntityLength(lEHandle, dLen)
                        ' Kinds 1, 3 and 8 are measured, and the bounds are strict: a length of
                        ' 0.1 or 10000.5 is flagged, while exactly 0.15 or 10000 is kept.
                        If dLen < 0.15 Or dLen > 10000 Then
                            bRetVal = gActiveCAD.SetSelected(lEHandle, True)
                            iSelCount += 1
                        End If
                    Case 2, 7, 14, 102
                        ' Kinds 2, 7, 14 and 102 are judged by their first point, and a NaN X
                        ' coordinate flags them; kinds 4, 5 and 6 and any unlisted kind are never
                        ' flagged.
                        Call GetPointBP(lEHandle, 0, dpFirst)
                        If Double.IsNaN(dpFirst.X) Then
                            bRetVal = gActiveCAD.SetSelected(lEHandle, True)
                            iSelCount += 1
                        End If
                    Case 4, 5, 6
                        'Don't need to check.
                End Select
                ' Next overwrites the SetSelected result in bRetVal, so only Next controls the
                ' loop.
                bRetVal = gActiveCAD.Next(lEHandle)
            End While

            If gActiveCAD.IsAnythingSelected Then
                bRetVal = gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
                ' The count message appears only when glCurrUserTool is 1071 and EraseSelected
                ' reported success; any other tool erases silently.
                If glCurrUserTool = 1071 Then
                    If bRetVal = True Then
                        sMsg = CStr(iSelCount) & " invalid objects erased."
                        Call CustomBox(sMsg, 1)
                    End If
                End If
                bRetVal = gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Else
                ' With nothing flagged, the same tool setting shows a "none found" message
                ' instead.
                If glCurrUserTool = 1071 Then
                    sMsg = "No invalid objects were found."
                    Call CustomBox(sMsg, 1)
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            ' Errors go to GeneralErrorNoDialog rather than GeneralError.
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Friend Sub DeleteEmptySymbolDefinitions()

        Dim lEHandle As Long = -1
        Dim lEKind As Long
        Dim bRetVal As Boolean
        Dim X As Integer
        Dim iSelCount As Integer = 0
        Dim dpFirst As Point2d
        Dim dpLast As Point2d

        Try
            'Check for empty symbol instances.
            bRetVal = gActiveCAD.First(lEHandle)

            'Turn off selection;
            gActiveCAD.DeSelectAll()

            While bRetVal
                lEKind = gActiveCAD.GetKind(lEHandle)

                ' Only kind 14 entities are tested, by comparing the two corners that
                ' GetEntityExtents returns.
                If lEKind = 14 Then
                    gActiveCAD.GetEntityExtents(lEHandle, dpFirst.X, dpFirst.Y, _
                        dpLast.X, dpLast.Y)
                    ' The corners are compared as they are, so extents (2,3) to (2,3) count as
                    ' empty, while (-2,-3) to (2,3) do not.
                    If dpFirst.X = dpLast.X And _
                        dpFirst.Y = dpLast.Y Then
                        'This symbol is empty.
                        bRetVal = gActiveCAD.SetSelected(lEHandle, True)
                        iSelCount += 1
                    End If
                End If
                bRetVal = gActiveCAD.Next(lEHandle)
            End While

            ' Unlike DeleteInvalidObjects, the count message is shown after every successful erase
            ' regardless of glCurrUserTool, so it also appears at the end of UngroupPatterns.
            If gActiveCAD.IsAnythingSelected Then
                bRetVal = gActiveCAD.EraseSelected()
                If bRetVal = True Then
                    sMsg = CStr(iSelCount) & " empty symbols were erased."
                    Call CustomBox(sMsg, 1)
                End If
                ' PurgeErased runs after the message, whether or not EraseSelected reported
                ' success.
                gActiveCAD.PurgeErased()
                bRetVal = gActiveCAD.DeSelectAll()
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub


End Module
