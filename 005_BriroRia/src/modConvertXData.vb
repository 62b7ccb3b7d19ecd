' Tags CAD entities with integer XData markers and reads them back to classify pattern pieces.
' Most type tags go in slot XDataGradeRefLine (5). A copy count goes in slot 4, the body side in
' slot 2, the pattern-name marker in slot 1 and XDataWDF in slot 0. The Set routines write to
' single entities by handle. Each CheckFor function filters one layer, selects everything on it,
' scans the selection for the first matching tag, then clears the filter and the selection.
' CheckForMirrorLine and CheckForBiasGrainLine also leave the found line's points 0 and 1 in the
' shared gdpP0 and gdpP1.
Imports CADEngine.NET

Module modConvertXData
    ''' <summary>
    ''' Value that CreateBlocks and BlockLayer write into slot 0 of each symbol they create, and
    ''' that IsFileWDFFile looks for.
    ''' </summary>
    Friend Const XDataWDF As Integer = 201

    ''' <summary>
    ''' Used throughout as the slot index where the type tag is stored, not as a tag value compared
    ''' against that slot.
    ''' </summary>
    Friend Const XDataGradeRefLine As Integer = 5
    Friend Const XDataMirrorLine As Integer = 6
    Friend Const XDataGrainLine As Integer = 7
    Friend Const XDataStripeRefLine As Integer = 9
    Friend Const XDataPlaidRefLine As Integer = 10

    Friend Const XDataDrillHoles As Integer = 13

    Friend Const XDataNotch As Integer = 1                      'Normal notch
    Friend Const XDataVSlitNotch As Integer = 4                 'V-slit symbol
    Friend Const XDataTNotch As Integer = 80
    Friend Const XDataCastleNotch As Integer = 81
    Friend Const XDataCheckNotch As Integer = 82
    Friend Const XDataUNotch As Integer = 83
    Friend Const XDataValidBoundary As Integer = 84
    Friend Const XDataValidInternals As Integer = 85
    Friend Const XDataValidCutOuts As Integer = 86
    Friend Const XDataValidSewLines As Integer = 87

    Friend Const XDataDoNotCopy As Integer = 204
    Friend Const XDataNumCopies As Integer = 205
    Friend Const XDataPatternName As Integer = 206
    Friend Const XDataSideLeft As Integer = 207
    Friend Const XDataSideRight As Integer = 208
    Friend Const XDataSideBoth As Integer = 209
    Friend Const XDataSideNA As Integer = 210
    Friend Const XDataBiasLine As Integer = 211
    Friend Const XDataFlipOnly As Integer = 212

    Friend Const XDataButtonHoles As Integer = 38
    Friend Const XDataPlaceOnFold As Integer = 39
    Friend Const XDataDartLeg As Integer = 40
    Friend Const XDataCircles As Integer = 45
    Friend Const XDataUserSymbol As Integer = 46
    Friend Const XDataRuleText As Integer = 47
    Friend Const XDataFoldLine As Integer = 49

    Friend gbWDFInstalled As Boolean

    ''' <summary>
    ''' Returns True when any entity on lLayerNum carries XDataMirrorLine in slot 5, and copies that
    ''' entity's points 0 and 1 into gdpP0 and gdpP1; with no match it returns False and leaves
    ''' those globals as they were.
    ''' </summary>
    Friend Function CheckForMirrorLine(lLayerNum As Long) As Boolean
        Dim bFound As Boolean
        Dim CurrentEntHandle As Long = -1
        Dim lXDataTag As Long

        Try
            CheckForMirrorLine = False
            ' Preview is off while the selection is rebuilt and turned back on at the end; an
            ' exception goes straight to GeneralError, so the reset steps after the loop run only
            ' on the normal path.
            gActiveCAD.SetPreviewMode(False)

            gActiveCAD.DeSelectAll()

            ' Makes lLayerNum the current layer and limits SelectAll to it; the current layer is
            ' not set back before returning.
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            ' A False result here skips the scan, so a layer with nothing selectable returns
            ' False.
            bFound = gActiveCAD.SelectAll()

            If bFound Then

                Dim lCount As Long = gActiveCAD.GetSelectionCount()

                'Loop through All selected selectedEntities
                bFound = gActiveCAD.FirstSelected(CurrentEntHandle)
                ' Only the first tagged entity counts, so if several carry the tag, their order in
                ' the selection decides whose points are captured.
                While bFound = True
                    lXDataTag = gActiveCAD.GetXData(CurrentEntHandle, XDataGradeRefLine)

                    'If you find one mirror line, then I assume the piece is mirrored
                    If lXDataTag = XDataMirrorLine Then
                        CheckForMirrorLine = True
                        ' For example, a tagged line from (0,0) to (0,20) leaves gdpP0 = (0,0) and
                        ' gdpP1 = (0,20) for the caller to read after this returns.
                        Call GetPointBP(CurrentEntHandle, 0, gdpP0)
                        Call GetPointBP(CurrentEntHandle, 1, gdpP1)
                        Exit While
                    End If

                    bFound = gActiveCAD.NextSelected(CurrentEntHandle)
                End While

            End If

            ' Clearing the filter and deselecting leaves nothing selected, so any selection the
            ' caller had before the call is lost.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Same layer scan as CheckForMirrorLine, but it matches XDataFlipOnly and captures no points.
    ''' </summary>
    Friend Function CheckForFlipOnly(lLayerNum As Long) As Boolean
        Dim bFound As Boolean
        Dim CurrentEntHandle As Long = -1
        Dim lXDataTag As Long

        Try
            CheckForFlipOnly = False
            gActiveCAD.SetPreviewMode(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bFound = gActiveCAD.SelectAll()

            If bFound Then
                'Loop through All selected selectedEntities
                bFound = gActiveCAD.FirstSelected(CurrentEntHandle)
                While bFound = True
                    lXDataTag = gActiveCAD.GetXData(CurrentEntHandle, XDataGradeRefLine)

                    'If you find one flip only line, then I assume the piece is a flip-only piece
                    If lXDataTag = XDataFlipOnly Then
                        CheckForFlipOnly = True
                        Exit While
                    End If

                    bFound = gActiveCAD.NextSelected(CurrentEntHandle)
                End While

            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Matches XDataBiasLine and, like CheckForMirrorLine, overwrites gdpP0 and gdpP1 with the
    ''' first match's points 0 and 1.
    ''' </summary>
    Friend Function CheckForBiasGrainLine(lLayerNum As Long) As Boolean
        Dim bFound As Boolean
        Dim CurrentEntHandle As Long = -1
        Dim lXDataTag As Long

        Try
            CheckForBiasGrainLine = False
            gActiveCAD.SetPreviewMode(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bFound = gActiveCAD.SelectAll()

            If bFound Then
                Dim lCount As Long = gActiveCAD.GetSelectionCount()

                'Loop through All selected selectedEntities
                bFound = gActiveCAD.FirstSelected(CurrentEntHandle)
                While bFound = True
                    lXDataTag = gActiveCAD.GetXData(CurrentEntHandle, XDataGradeRefLine)

                    'If you find one bias grain line, then I assume the piece is cut on the bias
                    If lXDataTag = XDataBiasLine Then
                        CheckForBiasGrainLine = True
                        Call GetPointBP(CurrentEntHandle, 0, gdpP0)
                        Call GetPointBP(CurrentEntHandle, 1, gdpP1)
                        Exit While
                    End If

                    bFound = gActiveCAD.NextSelected(CurrentEntHandle)
                End While

            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns True if any entity on the layer carries the XDataDoNotCopy tag that
    ''' SetDoNotCopyXData writes.
    ''' </summary>
    Friend Function CheckForDoNotCopy(lLayerNum As Long) As Boolean
        Dim bFound As Boolean
        Dim CurrentEntHandle As Long = -1
        Dim lXDataTag As Long

        Try
            CheckForDoNotCopy = False
            gActiveCAD.SetPreviewMode(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bFound = gActiveCAD.SelectAll()

            If bFound Then

                Dim lCount As Long = gActiveCAD.GetSelectionCount()

                'Loop through All selected selectedEntities
                bFound = gActiveCAD.FirstSelected(CurrentEntHandle)
                While bFound = True
                    lXDataTag = gActiveCAD.GetXData(CurrentEntHandle, XDataGradeRefLine)

                    If lXDataTag = XDataDoNotCopy Then
                        CheckForDoNotCopy = True
                        Exit While
                    End If

                    bFound = gActiveCAD.NextSelected(CurrentEntHandle)
                End While

            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Pairs with SetNumCopiesXData: after SetNumCopiesXData(h, 3) on an entity of this layer, slot
    ''' 5 holds 205 and slot 4 holds 3, so this returns True with iNumCopies = 3; without a match,
    ''' iNumCopies keeps the caller's value.
    ''' </summary>
    Friend Function CheckForNumCopies(lLayerNum As Long, ByRef iNumCopies As Long) As Boolean
        Dim bFound As Boolean
        Dim CurrentEntHandle As Long = -1
        Dim lXDataTag As Long

        Try
            CheckForNumCopies = False
            gActiveCAD.SetPreviewMode(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bFound = gActiveCAD.SelectAll()

            If bFound Then
                Dim lCount As Long = gActiveCAD.GetSelectionCount()

                'Loop through All selected selectedEntities
                bFound = gActiveCAD.FirstSelected(CurrentEntHandle)
                While bFound = True
                    lXDataTag = gActiveCAD.GetXData(CurrentEntHandle, XDataGradeRefLine)

                    If lXDataTag = XDataNumCopies Then
                        CheckForNumCopies = True
                        ' The count is read from the same entity that carries the tag, so a count
                        ' stored on a different entity is not seen.
                        iNumCopies = gActiveCAD.GetXData(CurrentEntHandle, 4)
                        Exit While
                    End If

                    bFound = gActiveCAD.NextSelected(CurrentEntHandle)
                End While

            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Looks inside the definition of the symbol whose handle is SymHandle, rather than at the
    ''' drawing's entities, and reports whether the first grain-line-tagged entity there is
    ''' vertical.
    ''' </summary>
    Friend Function CheckForGrainLine(ByVal SymHandle As Integer) As Boolean
        Dim sSymName As String
        Dim bFound As Boolean
        Dim lCurrentEntHandle As Long = -1
        Dim lXDataTag As Long
        Dim dpPnt0 As Point2d
        Dim dpPnt1 As Point2d
        Dim bFoundGrainLine As Boolean

        Try

            sSymName = gActiveCAD.GetSymbolName(SymHandle)
            ' Switches iteration to the symbol's definition, so First and Next walk the
            ' definition's entities; SetEntitySection below switches back on the normal path,
            ' before other code walks the drawing.
            gActiveCAD.SetDefSection(sSymName)

            bFound = gActiveCAD.First(lCurrentEntHandle)
            While bFound = True
                gActiveCAD.GetLayer(lCurrentEntHandle)

                lXDataTag = gActiveCAD.GetXData(lCurrentEntHandle, XDataGradeRefLine)
                Dim lColor As Long = gActiveCAD.GetXData(lCurrentEntHandle, 0)

                ' The search stops at the first tagged entity whatever its direction, so a later
                ' vertical grain line in the same definition is never examined.
                If lXDataTag = XDataGrainLine Then 'I change colors a lot on the PDS grainline even if its the same layer, so since this file doesn't have to be backwards compatible checking for color
                    Call GetPointBP(lCurrentEntHandle, 0, dpPnt0)
                    Call GetPointBP(lCurrentEntHandle, 1, dpPnt1)

                    'Is this line vertical? If so, then we will assume its a grain line
                    If dpPnt0.X = dpPnt1.X Then
                        bFoundGrainLine = True
                    End If
                    Exit While
                End If

                bFound = gActiveCAD.Next(lCurrentEntHandle)
            End While

            gActiveCAD.SetEntitySection()
            CheckForGrainLine = bFoundGrainLine

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
            ' Jumps past the assignment, so the function returns its default, False.
            GoTo CheckForGrainLineEnd
        End Try

CheckForGrainLineEnd:

    End Function

    ''' <summary>
    ''' Tags an entity as the mirror line that CheckForMirrorLine looks for; the colour changes only
    ''' when the tag was stored.
    ''' </summary>
    Friend Sub SetMirrorLineXData(lEHandle As Long)
        Dim bSuccess As Boolean
        bSuccess = gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataMirrorLine)
        If bSuccess Then
            gActiveCAD.SetColor(lEHandle, colMirrorLine)
        End If
    End Sub

    ''' <summary>
    ''' Tags a bias line for CheckForBiasGrainLine and gives it colGrainline, but only if the tag
    ''' was stored.
    ''' </summary>
    Friend Sub SetBiasLineXData(lEHandle As Long)
        Dim bSuccess As Boolean
        bSuccess = gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataBiasLine)
        If bSuccess Then
            gActiveCAD.SetColor(lEHandle, colGrainline)
        End If
    End Sub

    Friend Sub SetDoNotCopyXData(lEHandle As Long)
        gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataDoNotCopy)

    End Sub

    Friend Sub SetFlipOnlyXData(lEHandle As Long)
        gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataFlipOnly)

    End Sub

    ''' <summary>
    ''' Both values are needed: CheckForNumCopies first matches the tag in slot 5 and only then
    ''' reads the count from slot 4.
    ''' </summary>
    Friend Sub SetNumCopiesXData(lEHandle As Long, iNumCopies As Integer)
        gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataNumCopies)
        gActiveCAD.SetXData(lEHandle, 4, iNumCopies)
    End Sub


    ''' <summary>
    ''' The marker goes in slot 1, apart from the type tag kept in slot 5.
    ''' </summary>
    Friend Sub SetPatternNameXData(lEHandle As Long)
        gActiveCAD.SetXData(lEHandle, 1, XDataPatternName)
    End Sub

    ''' <summary>
    ''' The body side is kept in slot 2 and read back by GetBodySideXData.
    ''' </summary>
    Friend Sub SetBodySideXData(lEHandle As Long, iBodySide As Integer)
        gActiveCAD.SetXData(lEHandle, 2, iBodySide)
    End Sub

    Friend Sub GetBodySideXData(lEHandle As Long, ByRef iBodySide As Long)
        iBodySide = gActiveCAD.GetXData(lEHandle, 2)
    End Sub

    ''' <summary>
    ''' Returns True when any selected entity in the drawing has XDataWDF in slot 0, as the symbols
    ''' made by CreateBlocks and BlockLayer do; unlike the CheckFor functions, it has no exception
    ''' handler.
    ''' </summary>
    Friend Function IsFileWDFFile(gCAD As CADControl) As Boolean
        Dim bFound As Boolean
        Dim lCurrentEntHandle As Long = -1
        Dim lXDataTag As Long

        IsFileWDFFile = False

        gCAD.SetPreviewMode(False)

        gCAD.DeSelectAll()
        ' No layer filter is set here, so the scan covers whatever SelectAll picks up; the
        ' selection is cleared again before returning.
        gCAD.SelectAll()

        bFound = gCAD.FirstSelected(lCurrentEntHandle)
        While bFound = True
            lXDataTag = gCAD.GetXData(lCurrentEntHandle, 0)
            If lXDataTag = XDataWDF Then
                IsFileWDFFile = True
                Exit While
            End If
            bFound = gCAD.NextSelected(lCurrentEntHandle)
        End While

        gCAD.DeSelectAll()
        gCAD.RedrawTool()
        gCAD.SetPreviewMode(True)
    End Function

End Module
