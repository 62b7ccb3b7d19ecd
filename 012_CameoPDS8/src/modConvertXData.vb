''' <summary>
''' Defines the XData codes that mark a pattern entity's role, plus routines on gActiveCAD that
''' write and search for them. Role codes live in the slot whose index is XDataGradeRefLine: setters
''' write a code such as XDataMirrorLine there, and each CheckFor routine filters selection to one
''' layer and scans it for that code. Slot 4 holds the copy count, slot 2 the body side, slot 1 the
''' pattern-name marker, and slot 0 the XDataWDF tag IsFileWDFFile looks for. CheckForMirrorLine and
''' CheckForBiasGrainLine also copy the found line's end points into the shared gdpP0 and gdpP1.
''' </summary>
Module modConvertXData

    Friend gbWDFInstalled As Boolean

    'Pattern information stored in XData.
    Friend Const XDataWDF As Integer = 201

    'Layer Sections
    Friend Const XDataGradeRefLine As Integer = 5
    ''' <summary>
    ''' In this module XDataGradeRefLine is used only as a slot index; XDataMirrorLine,
    ''' XDataGrainLine, XDataBiasLine, XDataDoNotCopy, XDataNumCopies and XDataFlipOnly are values
    ''' written to or compared against that slot.
    ''' </summary>
    Friend Const XDataMirrorLine As Integer = 6
    Friend Const XDataGrainLine As Integer = 7
    Friend Const XDataStripeRefLine As Integer = 9
    Friend Const XDataPlaidRefLine As Integer = 10
    Friend Const XDataDrillHoles As Integer = 13

    'For New Doc Wizard object selection.
    Friend Const XDataNotch As Integer = 1
    Friend Const XDataVSlitNotch As Integer = 4

    'Current Conversion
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
    ''' <summary>
    ''' The four side codes run from 207 to 210; SetBodySideXData stores whatever integer it is
    ''' given in slot 2 without checking it against them.
    ''' </summary>
    Friend Const XDataSideLeft As Integer = 207
    Friend Const XDataSideRight As Integer = 208
    Friend Const XDataSideBoth As Integer = 209
    Friend Const XDataSideNA As Integer = 210
    Friend Const XDataBiasLine As Integer = 211
    Friend Const XDataFlipOnly As Integer = 212

    'Old Conversion
    Friend Const XDataButtonHoles As Integer = 38
    Friend Const XDataPlaceOnFold As Integer = 39
    Friend Const XDataDartLeg As Integer = 40
    Friend Const XDataCircles As Integer = 45
    Friend Const XDataUserSymbol As Integer = 46
    Friend Const XDataRuleText As Integer = 47
    Friend Const XDataFoldLine As Integer = 49

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name: CheckForMirrorLine
    '   Date: 5/12/00
    '   Desc: This returns True if there is geometry on the Mirror Line Layer
    '   Args: The layer number        
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Function CheckForMirrorLine(ByVal lLayerNum As Long) As Boolean

        Dim bRetVal As Boolean
        Dim bFound As Boolean
        Dim lEHandle As Long = -1
        Dim lKind As Long
        Dim lXDataValue As Long

        Try
            ' The result starts False and is set only on a match, so an empty layer, a failed
            ' SelectAll or an exception before a match all return False.
            bFound = False
            ' Preview is off during the selection work and turned back on at the end, leaving it
            ' on even if it was off on entry.
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            ' Layer and selection filter both target lLayerNum, so SelectAll returns only that
            ' layer's entities.
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bRetVal = gActiveCAD.SelectAll()

            If bRetVal Then
                Dim lNumSelected As Long
                lNumSelected = gActiveCAD.GetSelectionCount()
                bRetVal = gActiveCAD.FirstSelected(lEHandle)
                While bRetVal
                    ' Each selected entity's role slot is read, and the first whose code equals
                    ' XDataMirrorLine ends the scan.
                    lXDataValue = gActiveCAD.GetXData(lEHandle, XDataGradeRefLine)
                    If lXDataValue = XDataMirrorLine Then
                        bFound = True
                        ' Points 0 and 1 of that entity overwrite gdpP0 and gdpP1, so after a True
                        ' result the mirror line's ends are read from those globals; on False they
                        ' keep their earlier values.
                        Call GetPointBP(lEHandle, 0, gdpP0)
                        Call GetPointBP(lEHandle, 1, gdpP1)
                        Exit While
                    End If
                    bRetVal = gActiveCAD.NextSelected(lEHandle)
                End While
            End If

            ' The filter is cleared before deselecting, so later selections elsewhere are not
            ' restricted to this layer.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, ex)
        End Try

        Return bFound

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name: CheckForFlipOnly
    '   Desc: This returns True if there is flip-only geometry on the layer
    '   Args: The layer number        
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Function CheckForFlipOnly(ByVal lLayerNum As Long) As Boolean

        Dim bRetVal As Boolean
        Dim bFound As Boolean
        Dim lEHandle As Long = -1
        Dim lKind As Long
        Dim lXDataValue As Long

        Try
            ' Same layer scan as CheckForMirrorLine, but it matches XDataFlipOnly and records no
            ' points.
            bFound = False
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bRetVal = gActiveCAD.SelectAll()

            If bRetVal Then
                bRetVal = gActiveCAD.FirstSelected(lEHandle)
                While bRetVal
                    lXDataValue = gActiveCAD.GetXData(lEHandle, XDataGradeRefLine)
                    If lXDataValue = modConvertXData.XDataFlipOnly Then
                        bFound = True
                        Exit While
                    End If
                    bRetVal = gActiveCAD.NextSelected(lEHandle)
                End While
            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, ex)
        End Try

        Return bFound

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name: CheckForBiasGrainLine
    '   Date: 5/12/00
    '   Desc: This returns True if there is a bias grain line on the layer
    '   Args: The layer number        
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Function CheckForBiasGrainLine(ByVal lLayerNum As Long) As Boolean

        Dim bRetVal As Boolean
        Dim bFound As Boolean
        Dim lEHandle As Long = -1
        Dim lKind As Long
        Dim lXDataValue As Long

        Try
            bFound = False
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bRetVal = gActiveCAD.SelectAll()

            If bRetVal Then
                Dim lNumSelected As Long
                lNumSelected = gActiveCAD.GetSelectionCount()
                bRetVal = gActiveCAD.FirstSelected(lEHandle)
                While bRetVal
                    lXDataValue = gActiveCAD.GetXData(lEHandle, XDataGradeRefLine)
                    ' Matches the code SetBiasLineXData writes and, like CheckForMirrorLine,
                    ' overwrites gdpP0 and gdpP1 with the line's two ends.
                    If lXDataValue = XDataBiasLine Then
                        bFound = True
                        Call GetPointBP(lEHandle, 0, gdpP0)
                        Call GetPointBP(lEHandle, 1, gdpP1)
                        Exit While
                    End If
                    bRetVal = gActiveCAD.NextSelected(lEHandle)
                End While
            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, ex)
        End Try

        Return bFound

    End Function

    Friend Function CheckForDoNotCopy(ByVal lLayerNum As Long) As Boolean

        Dim bRetVal As Boolean
        Dim bFound As Boolean
        Dim lEHandle As Long = -1
        Dim lKind As Long
        Dim lXDataValue As Long

        Try
            ' Same layer scan, matching the code SetDoNotCopyXData writes; it reports only
            ' presence.
            bFound = False
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bRetVal = gActiveCAD.SelectAll()

            If bRetVal Then
                Dim lNumSelected As Long
                lNumSelected = gActiveCAD.GetSelectionCount()
                bRetVal = gActiveCAD.FirstSelected(lEHandle)
                While bRetVal
                    lXDataValue = gActiveCAD.GetXData(lEHandle, XDataGradeRefLine)
                    If lXDataValue = XDataDoNotCopy Then
                        bFound = True
                        Exit While
                    End If
                    bRetVal = gActiveCAD.NextSelected(lEHandle)
                End While
            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, ex)
        End Try

        Return bFound

    End Function

    Friend Function CheckForNumCopies(ByVal lLayerNum As Long, ByRef iNumCopies As Long) As Boolean

        Dim bRetVal As Boolean
        Dim bFound As Boolean
        Dim lEHandle As Long = -1
        Dim lKind As Long
        Dim lXDataValue As Long

        Try
            ' iNumCopies is left untouched when no entity carries XDataNumCopies, so it keeps
            ' whatever value the caller passed in.
            bFound = False
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bRetVal = gActiveCAD.SelectAll()

            If bRetVal Then
                Dim lNumSelected As Long
                lNumSelected = gActiveCAD.GetSelectionCount()
                bRetVal = gActiveCAD.FirstSelected(lEHandle)
                While bRetVal
                    lXDataValue = gActiveCAD.GetXData(lEHandle, XDataGradeRefLine)
                    If lXDataValue = XDataNumCopies Then
                        bFound = True
                        ' After SetNumCopiesXData(h, 3), the role slot holds 205 and slot 4 holds
                        ' 3, so this read sets iNumCopies to 3.
                        iNumCopies = gActiveCAD.GetXData(lEHandle, 4)
                        Exit While
                    End If
                    bRetVal = gActiveCAD.NextSelected(lEHandle)
                End While
            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, ex)
        End Try

        Return bFound

    End Function

    ' Returns True if the grain line in the symbol definition is vertical.
    Friend Function CheckForGrainLine(ByVal SymHandle As Integer) As Boolean

        Dim lEHandle As Long = -1
        Dim lXDataValue As Long
        Dim dpP0 As Point2d
        Dim dpP1 As Point2d
        Dim bRetVal As Boolean
        Dim bGrainLine As Boolean
        Dim sDefName As String

        Try
            'get the handle for the def using the entity handle
            sDefName = gActiveCAD.GetSymbolName(SymHandle)

            'for each entity in symbol definition
            gActiveCAD.SetDefSection(sDefName)
            ' From here, First and Next run over the definition's entities until SetEntitySection
            ' is called below.
            bRetVal = gActiveCAD.First(lEHandle)
            While bRetVal
                Dim lLayer As Long
                lLayer = gActiveCAD.GetLayer(lEHandle)
                lXDataValue = gActiveCAD.GetXData(lEHandle, modConvertXData.XDataGradeRefLine)
                Dim lNum As Long
                lNum = gActiveCAD.GetXData(lEHandle, 0)
                ' Only the first entity coded XDataGrainLine is considered.
                If lXDataValue = XDataGrainLine Then
                    Call GetPointBP(lEHandle, 0, dpP0)
                    Call GetPointBP(lEHandle, 1, dpP1)
                    ' Vertical means exactly equal end X values with no tolerance: (10,0) to
                    ' (10,5) gives True, while (10,0) to (10.001,5) gives False.
                    If dpP0.X = dpP1.X Then
                        bGrainLine = True
                    Else
                        bGrainLine = False
                    End If
                    Exit While
                End If
                bRetVal = gActiveCAD.Next(lEHandle)
            End While
            ' Switches iteration back to the drawing's entities, so later First and Next calls
            ' walk the drawing again.
            gActiveCAD.SetEntitySection()

            ' With no grain line in the definition, or after an exception, the result stays False.
            CheckForGrainLine = bGrainLine

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, ex)

        End Try


    End Function

    Friend Sub SetMirrorLineXData(ByVal lEHandle As Long)

        Dim bRetVal As Boolean

        'First make it a mirror line.
        bRetVal = gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataMirrorLine)

        ' The color is applied only if SetXData succeeded, so a failed tag leaves the entity's
        ' color unchanged.
        If bRetVal Then
            'Color it with the mirror line color.
            gActiveCAD.SetColor(lEHandle, colMirrorLine)
        End If

    End Sub

    Friend Sub SetBiasLineXData(ByVal lEHandle As Long)

        Dim bRetVal As Boolean

        'First make it a bias line.
        bRetVal = gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataBiasLine)

        ' Bias lines take the grainline color, not a color of their own.
        If bRetVal Then
            'Color it with the grainline color.
            gActiveCAD.SetColor(lEHandle, colGrainline)
        End If

    End Sub

    Friend Sub SetDoNotCopyXData(ByVal lEHandle As Long)

        ' Unlike the mirror and bias setters, this one and SetFlipOnlyXData apply no color.
        Call gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataDoNotCopy)

    End Sub

    Friend Sub SetFlipOnlyXData(ByVal lEHandle As Long)

        Call gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataFlipOnly)

    End Sub

    Friend Sub SetNumCopiesXData(ByVal lEHandle As Long, ByVal iNumCopies As Integer)

        ' The role code goes into the role slot and the count into slot 4, which is where
        ' CheckForNumCopies reads it back.
        Call gActiveCAD.SetXData(lEHandle, XDataGradeRefLine, XDataNumCopies)
        Call gActiveCAD.SetXData(lEHandle, 4, iNumCopies)

    End Sub

    Friend Sub SetPatternNameXData(ByVal lEHandle As Long)

        ' The marker goes into slot 1, not the role slot, so none of the CheckFor routines ever
        ' match it.
        Call gActiveCAD.SetXData(lEHandle, 1, XDataPatternName)

    End Sub

    Friend Sub SetBodySideXData(ByVal lEHandle As Long, ByVal iBodySide As Integer)

        ' The value is stored as given; GetBodySideXData reads the same slot back.
        Call gActiveCAD.SetXData(lEHandle, 2, iBodySide)

    End Sub

    Friend Sub GetBodySideXData(ByVal lEHandle As Long, ByRef iBodySide As Long)

        iBodySide = gActiveCAD.GetXData(lEHandle, 2)

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name: IsFileWDFFile
    '   Desc: Checks whether the current document is WDF format
    '   Args: none
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Function IsFileWDFFile(ByVal gCAD As CADEngine.NET.CADControl) As Boolean

        Dim bRetVal As Boolean
        Dim lEHandle As Long = -1
        Dim lEXDataValue As Long

        ' Defaults to False, so a document where no entity has XDataWDF in slot 0 is not treated
        ' as WDF.
        IsFileWDFFile = False

        gCAD.SetPreviewMode(False)
        gCAD.DeSelectAll()
        ' Every entity is selected so the scan below can walk the whole document through
        ' FirstSelected and NextSelected.
        gCAD.SelectAll()

        'Find the Default WDF XData value.
        bRetVal = gCAD.FirstSelected(lEHandle)
        While bRetVal
            lEXDataValue = gCAD.GetXData(lEHandle, 0)
            ' Stops at the first entity whose slot 0 holds XDataWDF, the tag CreateBlocks and
            ' BlockLayer put on each symbol they create.
            If lEXDataValue = XDataWDF Then
                IsFileWDFFile = True
                Exit While
            End If
            bRetVal = gCAD.NextSelected(lEHandle)
        End While

        ' The selection is cleared and preview is switched back on afterwards; there is no Try
        ' block here, so an engine exception reaches the caller.
        gCAD.DeSelectAll()
        gCAD.RedrawTool()
        gCAD.SetPreviewMode(True)

    End Function

End Module
