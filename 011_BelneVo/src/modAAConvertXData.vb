''' <summary>
''' Tags CAD entities with role codes stored in XData slot 5, with extra values in slots 4 and 2,
''' and scans a layer for an entity that carries a given tag. Each Check function turns preview off,
''' clears the selection, and selects the whole layer through a layer filter. It then walks the
''' selection until it finds the first entity whose slot 5 matches, and finally clears the filter
''' and selection, redraws, and turns preview back on. The mirror-line and bias-line checks also
''' copy the matched entity's points into the shared gdpP0 and gdpP1 globals. It also holds colour
''' settings used elsewhere.
''' </summary>
Module modAAConvertXData

    ''' <summary>
    ''' Role codes stored in XData slot 5. Slot 5 holds one code, so tagging an entity again
    ''' replaces its earlier role.
    ''' </summary>
    Friend Const XDataWDF As Integer = 201
    Friend Const XDataMirrorLine As Integer = 202
    Friend Const XDataDoNotCopy As Integer = 204
    Friend Const XDataNumCopies As Integer = 205
    Friend Const XDataPatternName As Integer = 206
    Friend Const XDataSideLeft As Integer = 207
    Friend Const XDataSideRight As Integer = 208
    Friend Const XDataSideBoth As Integer = 209
    Friend Const XDataSideNA As Integer = 210
    Friend Const XDataBiasLine As Integer = 211
    Friend Const XDataFlipOnly As Integer = 212


    Friend Const colDodgerBlue As Long = 429
    Friend Const colMagenta As Long = 510
    Friend Const colGreen As Long = 128
    Friend Const colDarkGray As Long = 384
    ''' <summary>
    ''' These near-black shades are distinct values, so colour comparisons can tell text, markings
    ''' and hemlines apart from seams drawn in pure Black.
    ''' </summary>
    Friend colBlack1 As System.Drawing.Color = System.Drawing.Color.FromArgb(3, 3, 3)
    Friend colBlack2 As System.Drawing.Color = System.Drawing.Color.FromArgb(5, 5, 5)
    Friend colBlack3 As System.Drawing.Color = System.Drawing.Color.FromArgb(7, 7, 7)
    Friend colCutLines As System.Drawing.Color = System.Drawing.Color.DodgerBlue
    Friend colSeams As System.Drawing.Color = System.Drawing.Color.Black
    ''' <summary>
    ''' Color is a structure, so this field copies colSeams once at module start. Changing colSeams
    ''' later does not change it.
    ''' </summary>
    Friend colHemlineSeam As System.Drawing.Color = colSeams
    Friend colHemline As System.Drawing.Color = colBlack2
    Friend colText As System.Drawing.Color = colBlack1
    Friend colMarking As System.Drawing.Color = colBlack1
    Friend colInternals As System.Drawing.Color = System.Drawing.Color.DimGray
    Friend colButtonHole As System.Drawing.Color = colBlack1
    Friend colPleats As System.Drawing.Color = System.Drawing.Color.Crimson

    ''' <summary>
    ''' The match is case-insensitive and may sit anywhere in the text, so "pattern: Front" returns
    ''' True. An empty or Nothing string makes InStr return 0, which gives False.
    ''' </summary>
    Friend Function CheckForValidPatternName(sTextString As String) As Boolean
        CheckForValidPatternName = True

        If InStr(sTextString, "Pattern:", vbTextCompare) = 0 Then
            CheckForValidPatternName = False
        End If
    End Function


    ''' <summary>
    ''' Searches layers 100 through 200 inclusive and returns the first one with no data. If all are
    ''' in use or an error occurs, it returns the default of 0.
    ''' </summary>
    Friend Function GetNextEmptyLayerForConvert() As Long
        Dim i As Integer

        Try

            For i = 100 To 200
                If gActiveCAD.GetLayerHasData(i) = False Then
                    GetNextEmptyLayerForConvert = i
                    Exit Function
                End If
            Next i

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Function

    ''' <summary>
    ''' Only the first matching entity counts. On a match, its points 0 and 1 overwrite gdpP0 and
    ''' gdpP1; with no match those globals keep their previous values.
    ''' </summary>
    Friend Function CheckForMirrorLine(lLayerNum As Long) As Boolean
        Dim iXData As Long
        Dim lCurHandle As Long = -1
        Dim bIsNextEntity As Boolean
        Dim lNumSelected As Long

        CheckForMirrorLine = False
        ' Preview is switched off while the selection is rebuilt and switched back on at the end,
        ' whatever the result.
        gActiveCAD.SetPreviewMode(False)

        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.SetLayer(-1, lLayerNum)

        ' Only the layer argument is given a specific value, so the SelectAll that follows picks
        ' up just the entities on lLayerNum.
        Call gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        Call gActiveCAD.SetSelectionFilterActive(True)

        Call gActiveCAD.SelectAll()
        lNumSelected = gActiveCAD.GetSelectionCount()

        ' FirstSelected and NextSelected load the handle into lCurHandle by reference and return
        ' False once the selection is exhausted.
        bIsNextEntity = gActiveCAD.FirstSelected(lCurHandle)

        Do While bIsNextEntity
            iXData = gActiveCAD.GetXData(lCurHandle, 5)
            If (iXData = XDataMirrorLine) Then
                CheckForMirrorLine = True
                'Get P0 and P1 of this mirror line and set these global values
                'so that we can use them later. Then exit loop

                GetPointBP(lCurHandle, 0, gdpP0)
                GetPointBP(lCurHandle, 1, gdpP1)
                Exit Do
            End If
            bIsNextEntity = gActiveCAD.NextSelected(lCurHandle)
        Loop

        'Clear out selection filter
        Call gActiveCAD.ClearSelectionFilter()
        Call gActiveCAD.SetSelectionFilterActive(False)
        ' Deselecting here means the caller does not inherit a selection of the whole layer.
        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.RedrawTool()
        Call gActiveCAD.SetPreviewMode(True)

    End Function


    ''' <summary>
    ''' Uses the same scan as CheckForMirrorLine but only reports whether a tag of 212 exists on the
    ''' layer. No points are stored.
    ''' </summary>
    Friend Function CheckForFlipOnly(lLayerNum As Long) As Boolean
        Dim iXData As Long
        Dim lCurHandle As Long = -1
        Dim bIsNextEntity As Boolean

        CheckForFlipOnly = False
        gActiveCAD.SetPreviewMode(False)

        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.SetLayer(-1, lLayerNum)

        Call gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        Call gActiveCAD.SetSelectionFilterActive(True)

        Call gActiveCAD.SelectAll()

        bIsNextEntity = gActiveCAD.FirstSelected(lCurHandle)

        Do While bIsNextEntity
            iXData = gActiveCAD.GetXData(lCurHandle, 5)
            If (iXData = XDataFlipOnly) Then
                CheckForFlipOnly = True
                Exit Do
            End If
            bIsNextEntity = gActiveCAD.NextSelected(lCurHandle)
        Loop

        'Clear out selection filter
        Call gActiveCAD.ClearSelectionFilter()
        Call gActiveCAD.SetSelectionFilterActive(False)
        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.RedrawTool()
        Call gActiveCAD.SetPreviewMode(True)

    End Function

    ''' <summary>
    ''' Writes the same gdpP0 and gdpP1 globals as CheckForMirrorLine, so calling one after the
    ''' other leaves the points of whichever matched last.
    ''' </summary>
    Friend Function CheckForBiasGrainLine(lLayerNum As Long) As Boolean
        Dim iXData As Long
        Dim lCurHandle As Long = -1
        Dim bIsNextEntity As Boolean
        Dim lNumSelected As Long

        CheckForBiasGrainLine = False
        gActiveCAD.SetPreviewMode(False)

        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.SetLayer(-1, lLayerNum)

        Call gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        Call gActiveCAD.SetSelectionFilterActive(True)

        Call gActiveCAD.SelectAll()
        lNumSelected = gActiveCAD.GetSelectionCount()

        bIsNextEntity = gActiveCAD.FirstSelected(lCurHandle)

        Do While bIsNextEntity
            iXData = gActiveCAD.GetXData(lCurHandle, 5)
            If (iXData = XDataBiasLine) Then
                CheckForBiasGrainLine = True
                'Get P0 and P1 of this bias grain line and set these global values
                'so that we can use them later. Then exit loop


                GetPointBP(lCurHandle, 0, gdpP0)
                GetPointBP(lCurHandle, 1, gdpP1)
                Exit Do
            End If
            bIsNextEntity = gActiveCAD.NextSelected(lCurHandle)
        Loop

        'Clear out selection filter
        Call gActiveCAD.ClearSelectionFilter()
        Call gActiveCAD.SetSelectionFilterActive(False)
        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.RedrawTool()
        Call gActiveCAD.SetPreviewMode(True)

    End Function

    ''' <summary>
    ''' Reports whether any entity on the layer is tagged 204. Nothing else is read from the entity.
    ''' </summary>
    Friend Function CheckForDoNotCopy(lLayerNum As Long) As Boolean
        Dim iXData As Long
        Dim lCurHandle As Long = -1
        Dim bIsNextEntity As Boolean
        Dim lNumSelected As Long

        CheckForDoNotCopy = False
        gActiveCAD.SetPreviewMode(False)

        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.SetLayer(-1, lLayerNum)

        Call gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        Call gActiveCAD.SetSelectionFilterActive(True)

        Call gActiveCAD.SelectAll()
        lNumSelected = gActiveCAD.GetSelectionCount()

        bIsNextEntity = gActiveCAD.FirstSelected(lCurHandle)

        Do While bIsNextEntity
            iXData = gActiveCAD.GetXData(lCurHandle, 5)
            If (iXData = XDataDoNotCopy) Then
                CheckForDoNotCopy = True
                Exit Do
            End If
            bIsNextEntity = gActiveCAD.NextSelected(lCurHandle)
        Loop

        'Clear out selection filter
        Call gActiveCAD.ClearSelectionFilter()
        Call gActiveCAD.SetSelectionFilterActive(False)
        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.RedrawTool()
        Call gActiveCAD.SetPreviewMode(True)

    End Function

    ''' <summary>
    ''' If no entity carries tag 205, the function returns False and leaves iNumCopies unchanged, so
    ''' the caller's prior value survives.
    ''' </summary>
    Friend Function CheckForNumCopies(lLayerNum As Long, ByRef iNumCopies As Long) As Boolean
        Dim iXData As Long
        Dim lCurHandle As Long = -1
        Dim bIsNextEntity As Boolean
        Dim lNumSelected As Long

        CheckForNumCopies = False
        gActiveCAD.SetPreviewMode(False)

        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.SetLayer(-1, lLayerNum)

        Call gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        Call gActiveCAD.SetSelectionFilterActive(True)

        Call gActiveCAD.SelectAll()
        lNumSelected = gActiveCAD.GetSelectionCount()

        bIsNextEntity = gActiveCAD.FirstSelected(lCurHandle)

        Do While bIsNextEntity
            iXData = gActiveCAD.GetXData(lCurHandle, 5)
            If (iXData = XDataNumCopies) Then
                CheckForNumCopies = True
                ' The count comes from slot 4, where SetNumCopiesXData stores it alongside the tag
                ' in slot 5.
                iNumCopies = gActiveCAD.GetXData(lCurHandle, 4)
                Exit Do
            End If
            bIsNextEntity = gActiveCAD.NextSelected(lCurHandle)
        Loop

        'Clear out selection filter
        Call gActiveCAD.ClearSelectionFilter()
        Call gActiveCAD.SetSelectionFilterActive(False)
        Call gActiveCAD.DeSelectAll()

        Call gActiveCAD.RedrawTool()
        Call gActiveCAD.SetPreviewMode(True)

    End Function

    ''' <summary>
    ''' Besides the tag, this recolours the entity with colMirror, which makes marked mirror lines
    ''' visible.
    ''' </summary>
    Friend Sub SetMirrorLineXData(lEHandle As Long)

        gActiveCAD.SetXData(lEHandle, 5, XDataMirrorLine)
        gActiveCAD.SetColor(lEHandle, colMirror)

    End Sub

    Friend Sub SetBiasLineXData(lEHandle As Long)

        gActiveCAD.SetXData(lEHandle, 5, XDataBiasLine)
        gActiveCAD.SetColor(lEHandle, colBiasGrainline)

    End Sub

    ''' <summary>
    ''' Sets only the tag, so the entity keeps its current colour.
    ''' </summary>
    Friend Sub SetDoNotCopyXData(lEHandle As Long)

        gActiveCAD.SetXData(lEHandle, 5, XDataDoNotCopy)

    End Sub

    Friend Sub SetFlipOnlyXData(lEHandle As Long)

        gActiveCAD.SetXData(lEHandle, 5, XDataFlipOnly)

    End Sub

    ''' <summary>
    ''' For example, SetNumCopiesXData(h, 3) stores 205 in slot 5 and 3 in slot 4. CheckForNumCopies
    ''' on that layer then returns True with iNumCopies = 3.
    ''' </summary>
    Friend Sub SetNumCopiesXData(lEHandle As Long, iNumCopies As Integer)

        gActiveCAD.SetXData(lEHandle, 5, XDataNumCopies)
        gActiveCAD.SetXData(lEHandle, 4, iNumCopies)

    End Sub

    ''' <summary>
    ''' The body side goes in slot 2, separate from the role tag in slot 5, so an entity can have
    ''' both. The value is stored as given, with no range check.
    ''' </summary>
    Friend Sub SetBodySideXData(lEHandle As Long, iBodySide As Integer)

        gActiveCAD.SetXData(lEHandle, 2, iBodySide)

    End Sub

    Friend Sub GetBodySideXData(lEHandle As Long, ByRef iBodySide As Long)

        iBodySide = gActiveCAD.GetXData(lEHandle, 2)

    End Sub

End Module
