' Loads pattern-piece symbol definitions from DXF files into two CAD engines (gPatternsCAD and
' gActiveCAD), renames each checked piece's definition to a style-specific name, and records those
' names in gsPieceArray by style and piece index. The LoadNew routines set the explode flag
' differently on each engine and, when gbLayAllPatterns is set, insert the pieces into gActiveCAD
' at each definition's base point. The Edit routines only prepare gPatternsCAD. Each definition is
' renamed before its explode flag or base point is requested, because those calls look it up by
' the new name. sPatternFile, sPieceName and dpP0 are module-level scratch values that every
' routine overwrites, and each routine passes any exception to GeneralError with its own method
' name.
Imports CADEngineCameo.NET

Module modLoadMarkers
    ''' <summary>
    ''' Shared result flag for the rotation, graded-edit and pattern-list routines. The base and
    ''' client Edit routines declare a local of the same name, so they leave this field alone.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Scratch point that holds a definition's base point while loading and is reset to the origin
    ''' for rotation.
    ''' </summary>
    Private dpP0 As Point2d
    Private sPatternFile As String = ""
    Private sPieceName As String = ""

    ''' <summary>
    ''' The file name comes from udtStyle.StyleNum, while iStyleNum only selects the array row and
    ''' sets the suffix. For example, piece FRONT with iStyleNum 0 is renamed FRONT_1.
    ''' </summary>
    Friend Sub LoadNewBasePatternsMarker(iStyleNum As Integer)
        Try
            sPatternFile = gsFilePath & udtStyle.StyleNum & gsFileExt
            ' Both engines load the same definitions, so every rename below is applied to both to
            ' keep the names matching.
            gPatternsCAD.LoadDXFDefs(sPatternFile)
            gActiveCAD.LoadDXFDefs(sPatternFile)
            Dim iPiece As Integer = 0
            For iPiece = 0 To udtPatterns.NumPieces - 1
                If gbPatternList(iStyleNum, iPiece) Then
                    sPieceName = udtPatterns.PieceNames(iPiece) & "_" & CStr(iStyleNum + 1)
                    gPatternsCAD.RenameSymbolDef(udtPatterns.PieceNames(iPiece), sPieceName)
                    gActiveCAD.RenameSymbolDef(udtPatterns.PieceNames(iPiece), sPieceName)
                    ' The explode flag is False in gPatternsCAD and True in gActiveCAD.
                    gPatternsCAD.SetDoNotExplodeDef(sPieceName, False)
                    gActiveCAD.SetDoNotExplodeDef(sPieceName, True)
                    ' The base point is read into dpP0 so that the insert lands at the
                    ' definition's own origin.
                    gActiveCAD.GetSymbolDefBasePoint(sPieceName, dpP0.X, dpP0.Y)
                    gActiveCAD.SetLayer(-1, 16)
                    If gbLayAllPatterns Then
                        Call SymbolPlaceBP(sPieceName, dpP0)
                        ' In this routine a name is stored only when the piece is placed, whereas
                        ' the client routine always stores it.
                        gsPieceArray(iStyleNum, iPiece) = sPieceName
                    End If

                End If
            Next iPiece

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads one DXF file for each client in gsClientList. The name has no separator before the
    ''' style number: piece BACK with client C1 and iStyleNum 1 becomes BACK_C12. gsPieceArray has
    ''' one slot per piece, so each later client overwrites the slot, which ends up holding the last
    ''' client's name.
    ''' </summary>
    Friend Sub LoadNewClientPatternsMarker(iStyleNum As Integer)
        Try
            Dim iClient As Integer
            Dim iPiece As Integer
            ' The loop bound comes from giClientCount indexed twice by iStyleNum. A count of zero
            ' loads nothing.
            For iClient = 0 To giClientCount(iStyleNum, iStyleNum) - 1
                sPatternFile = gsFilePath & gsClientList(iStyleNum, iClient) & gsFileExt
                gPatternsCAD.LoadDXFDefs(sPatternFile)
                gActiveCAD.LoadDXFDefs(sPatternFile)
                For iPiece = 0 To udtPatterns.NumPieces - 1
                    If gbPatternList(iStyleNum, iPiece) Then
                        sPieceName = udtPatterns.PieceNames(iPiece) & "_" & gsClientList(iStyleNum, iClient) & CStr(iStyleNum + 1)
                        gPatternsCAD.RenameSymbolDef(udtPatterns.PieceNames(iPiece), sPieceName)
                        gActiveCAD.RenameSymbolDef(udtPatterns.PieceNames(iPiece), sPieceName)
                        gPatternsCAD.SetDoNotExplodeDef(sPieceName, False)
                        gActiveCAD.SetDoNotExplodeDef(sPieceName, True)
                        gActiveCAD.GetSymbolDefBasePoint(sPieceName, dpP0.X, dpP0.Y)
                        gActiveCAD.SetLayer(-1, 16)
                        If gbLayAllPatterns Then Call SymbolPlaceBP(sPieceName, dpP0)
                        'store arrays
                        gsPieceArray(iStyleNum, iPiece) = sPieceName
                    End If

                Next iPiece
            Next iClient
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' In the file, graded definitions are named piece plus size with no separator, and they are
    ''' renamed to piece_size_style. For example, FRONT with size M becomes FRONT_M_1. Sizes with
    ''' zero quantity are skipped entirely.
    ''' </summary>
    Friend Sub LoadNewGradedPatternsMarker(iStyleNum As Integer)
        Try
            Dim iSizeNum As Integer
            Dim iPiece As Integer
            Dim i As Integer
            Dim lEntID As Long
            Dim lVal As Long
            lEntID = -1
            sPatternFile = gsFilePath & udtStyle.StyleNum & gsFileExt
            gPatternsCAD.LoadDXFDefs(sPatternFile)
            gActiveCAD.LoadDXFDefs(sPatternFile)
            For iPiece = 0 To udtPatterns.NumPieces - 1
                'only import checked pieces 
                If gbPatternList(iStyleNum, iPiece) Then
                    For iSizeNum = 0 To udtSizeRange.SizeCount - 1
                        If giSizesQty(iStyleNum, iSizeNum) > 0 Then
                            sPieceName = udtPatterns.PieceNames(iPiece) & "_" & udtSizeRange.Sizes(iSizeNum) & "_" & CStr(iStyleNum + 1)
                            gPatternsCAD.RenameSymbolDef(udtPatterns.PieceNames(iPiece) & udtSizeRange.Sizes(iSizeNum), sPieceName)
                            gActiveCAD.RenameSymbolDef(udtPatterns.PieceNames(iPiece) & udtSizeRange.Sizes(iSizeNum), sPieceName)
                            gPatternsCAD.SetDoNotExplodeDef(sPieceName, False)
                            gActiveCAD.SetDoNotExplodeDef(sPieceName, True)
                            gActiveCAD.GetSymbolDefBasePoint(sPieceName, dpP0.X, dpP0.Y)
                            gActiveCAD.SetLayer(-1, 16)
                            ' One insert is placed per unit of quantity, and each insert is
                            ' shifted 0.5 in X and Y from the previous one, starting from the base
                            ' point. For a quantity of 3 at base (0,0), the inserts go to
                            ' (0.5,0.5), (1,1) and (1.5,1.5), so even the first copy is offset.
                            For i = 0 To giSizesQty(iStyleNum, iSizeNum) - 1
                                'offset
                                dpP0.X = dpP0.X + 0.5
                                dpP0.Y = dpP0.Y + 0.5
                                If gbLayAllPatterns Then
                                    Call SymbolPlaceBP(sPieceName, dpP0)
                                    'add xdata to symbolinsert for sizenum
                                    gActiveCAD.Last(lEntID)
                                    gActiveCAD.SetCurrentEntity(lEntID)
                                    lVal = CLng(iSizeNum)
                                    gActiveCAD.SetXData(lEntID, 4, lVal)
                                End If
                            Next i
                            'store arrays
                            gsPieceArray(iStyleNum, iPiece) = sPieceName
                        End If
                    Next iSizeNum
                End If
            Next iPiece
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Only gPatternsCAD is loaded here, and nothing is placed. Upgraded is compared with the local
    ''' True.
    ''' </summary>
    Friend Sub EditBasePatternsMarker(iStyleNum As Integer)
        Dim bReturnVal As Boolean = True
        Dim iPiece As Integer = 0
        Try
            sPatternFile = gsFilePath & udtStyle.StyleNum & gsFileExt
            gPatternsCAD.LoadDXFDefs(sPatternFile)
            If udtLayout.Upgraded = bReturnVal Then
                'get all pieces from file if upgraded
                Dim iTotalCount As Long
                ' An upgraded layout takes every definition in the file, checked or not, and
                ' indexes the array by definition order rather than by the udtPatterns piece
                ' index.
                iTotalCount = gPatternsCAD.GetSymbolDefinitionCount
                ' ReDim Preserve can resize only the last dimension, which is the one grown here.
                ' After the resize, the upper bound equals the count, so indices 0 to count-1 fit.
                If iTotalCount > UBound(gsPieceArray, 2) Then ReDim Preserve gsPieceArray(UBound(gsPieceArray, 1), CInt(iTotalCount))
                For i As Integer = 0 To iTotalCount - 1
                    Dim sName As String = gPatternsCAD.GetSymbolDefName(i)
                    gsPieceArray(iStyleNum, i) = sName
                    gPatternsCAD.SetDoNotExplodeDef(sName, False)
                Next
            Else
                For iPiece = 0 To udtPatterns.NumPieces - 1
                    If gbPatternList(iStyleNum, iPiece) Then
                        sPieceName = udtPatterns.PieceNames(iPiece) & "_" & CStr(iStyleNum + 1)
                        gPatternsCAD.RenameSymbolDef(udtPatterns.PieceNames(iPiece), sPieceName)
                        gPatternsCAD.SetDoNotExplodeDef(sPieceName, False)
                        gsPieceArray(iStyleNum, iPiece) = sPieceName
                    End If
                Next iPiece
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The upgraded branch switches PatternType to Hybrid and calls GetPatternFilePath before
    ''' gsFilePath is read. It then loads the file named after the layout instead of a client file.
    ''' </summary>
    Friend Sub EditClientPatternsMarker(iStyleNum As Integer)
        Dim bReturnVal As Boolean = True
        Dim iClient As Integer
        Dim iPiece As Integer
        Try
            For iClient = 0 To giClientCount(iStyleNum, iStyleNum) - 1
                ' This check sits inside the client loop, so an upgraded layout reloads and
                ' refills the same definitions once per client, and does nothing when the client
                ' count is zero.
                If udtLayout.Upgraded = bReturnVal Then
                    'handle as new upgraded hybrid
                    Dim iTotalCount As Long
                    udtGlobal.PatternType = PatternType.Hybrid
                    Call GetPatternFilePath()
                    sPatternFile = gsFilePath & udtLayout.Name & gsFileExt
                    gPatternsCAD.LoadDXFDefs(sPatternFile)
                    iTotalCount = gPatternsCAD.GetSymbolDefinitionCount
                    If iTotalCount > UBound(gsPieceArray, 2) Then ReDim Preserve gsPieceArray(UBound(gsPieceArray, 1), CInt(iTotalCount))
                    For i As Integer = 0 To iTotalCount - 1
                        'load piece names
                        Dim sName As String = gPatternsCAD.GetSymbolDefName(i)
                        gsPieceArray(iStyleNum, i) = sName
                        gPatternsCAD.SetDoNotExplodeDef(sName, False)
                    Next
                Else
                    'handle as before
                    sPatternFile = gsFilePath & gsClientList(iStyleNum, iClient) & gsFileExt
                    gPatternsCAD.LoadDXFDefs(sPatternFile)
                    For iPiece = 0 To udtPatterns.NumPieces - 1
                        If gbPatternList(iStyleNum, iPiece) Then
                            sPieceName = udtPatterns.PieceNames(iPiece) & "_" & gsClientList(iStyleNum, iClient) & CStr(iStyleNum + 1)
                            ' The rename happens only in gPatternsCAD, because this routine never
                            ' loads into gActiveCAD.
                            gPatternsCAD.RenameSymbolDef(udtPatterns.PieceNames(iPiece), sPieceName)
                            gPatternsCAD.SetDoNotExplodeDef(sPieceName, False)
                            'store arrays
                            gsPieceArray(iStyleNum, iPiece) = sPieceName
                        End If

                    Next iPiece
                End If
            Next iClient
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' For an upgraded layout, every definition from the layout file is taken and Exit Sub skips
    ''' the per-size renaming. Otherwise both engines load the style file, but only gPatternsCAD is
    ''' renamed.
    ''' </summary>
    Friend Sub EditGradedPatternsMarker(iStyleNum As Integer)
        Dim iSizeNum, iPiece As Integer
        Try
            If udtLayout.Upgraded Then
                'handle as new upgraded hybrid
                Dim iTotalCount As Long
                udtGlobal.PatternType = PatternType.Hybrid
                Call GetPatternFilePath()
                sPatternFile = gsFilePath & udtLayout.Name & gsFileExt
                gPatternsCAD.LoadDXFDefs(sPatternFile)
                iTotalCount = gPatternsCAD.GetSymbolDefinitionCount
                If iTotalCount > UBound(gsPieceArray, 2) Then ReDim Preserve gsPieceArray(UBound(gsPieceArray, 1), CInt(iTotalCount))
                For i As Integer = 0 To iTotalCount - 1
                    'load piece names
                    Dim sName As String = gPatternsCAD.GetSymbolDefName(i)
                    gsPieceArray(iStyleNum, i) = sName
                    gPatternsCAD.SetDoNotExplodeDef(sName, False)
                Next
                Exit Sub
            End If
            sPatternFile = gsFilePath & udtStyle.StyleNum & gsFileExt
            ' Each load result overwrites the module-level flag, and neither result is checked.
            bReturnVal = gPatternsCAD.LoadDXFDefs(sPatternFile)
            bReturnVal = gActiveCAD.LoadDXFDefs(sPatternFile)
            For iPiece = 0 To udtPatterns.NumPieces - 1
                If gbPatternList(iStyleNum, iPiece) Then
                    For iSizeNum = 0 To udtSizeRange.SizeCount - 1
                        If giSizesQty(iStyleNum, iSizeNum) > 0 Then
                            sPieceName = udtPatterns.PieceNames(iPiece) & "_" & udtSizeRange.Sizes(iSizeNum) & "_" & CStr(iStyleNum + 1)
                            gPatternsCAD.RenameSymbolDef(udtPatterns.PieceNames(iPiece) & udtSizeRange.Sizes(iSizeNum), sPieceName)
                            gPatternsCAD.SetDoNotExplodeDef(sPieceName, False)
                            gsPieceArray(iStyleNum, iPiece) = sPieceName
                        End If

                    Next iSizeNum
                End If
            Next iPiece
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Rotation runs only when the drawing has content, layer 46 has no data and
    ''' gbRotateAllPatterns is set. Each entity is handled by index, with its own selection cleared
    ''' afterwards so that exactly one entity is rotated at a time.
    ''' </summary>
    Friend Sub RotatePatternsOnYardage()
        Dim iPiece As Integer = 0
        Dim iTotalCount As Long
        Try

            If gActiveCAD.IsDrawingEmpty = False Then
                If gActiveCAD.GetLayerHasData(46) = False Then
                    If gbRotateAllPatterns Then
                        bReturnVal = gActiveCAD.SelectAll
                        ' dpP0 is reset to the origin because the load routines leave a base point
                        ' in it. All rotations therefore turn about (0,0).
                        dpP0.X = 0 : dpP0.Y = 0
                        ' The selection count fixes the number of indices to visit, and the
                        ' selection is then cleared before the per-piece loop.
                        iTotalCount = gActiveCAD.GetSelectionCount
                        gActiveCAD.DeSelectAll()
                        For iPiece = 0 To iTotalCount - 1
                            ' The straight grain check comes first, so an entity that also passes
                            ' the bias check turns 90 degrees and never 45.
                            If CheckForGrainLine(iPiece) Then
                                'rotate 90
                                gActiveCAD.SetSelected(iPiece, True)
                                If gActiveCAD.IsAnythingSelected Then Call RotateSelectedBP(dpP0, DEG2RAD(90))
                            ElseIf CheckForBiasGrainLine(iPiece) Then
                                'rotate 45
                                gActiveCAD.SetSelected(iPiece, True)
                                If gActiveCAD.IsAnythingSelected Then Call RotateSelectedBP(dpP0, DEG2RAD(45))
                            End If
                            gActiveCAD.DeSelectAll()
                        Next iPiece
                        gActiveCAD.DeSelectAll()
                        gActiveCAD.ZoomAllTool()
                    End If
                End If
            End If

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects everything, calls NonOverlapSymbols with 1.0, then zooms to fit and clears the
    ''' selection.
    ''' </summary>
    Friend Sub ExplodeGradedNest()
        Try
            gActiveCAD.SelectAll()
            gActiveCAD.NonOverlapSymbols(1.0)
            gActiveCAD.ZoomAllTool()
            gActiveCAD.DeSelectAll()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try
    End Sub


    ''' <summary>
    ''' Walks the current selection through FirstSelected and NextSelected until NextSelected
    ''' returns False. It appends the symbol name of every kind 14 entity to gsAllPatternList,
    ''' starting at the incoming iTotalCount. Because the count is passed ByRef, the caller receives
    ''' the new total: starting at 0 with three kind 14 entities, slots 0 to 2 are filled and the
    ''' count becomes 3.
    ''' </summary>
    Private Sub GetAllPatternList(ByRef iTotalCount As Integer)
        Dim lEntID As Long = -1
        Dim lKind As Long
        Dim sSymName As String
        Try
            bReturnVal = gActiveCAD.SelectAll
            bReturnVal = gActiveCAD.FirstSelected(lEntID)
            Do While bReturnVal
                lKind = gActiveCAD.GetKind(lEntID)
                If lKind = 14 Then
                    sSymName = gActiveCAD.GetSymbolName(lEntID)
                    gsAllPatternList(iTotalCount) = sSymName
                    iTotalCount += 1
                End If
                bReturnVal = gActiveCAD.NextSelected(lEntID)
            Loop
            gActiveCAD.DeSelectAll()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

End Module
