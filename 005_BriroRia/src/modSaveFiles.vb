Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports CADTOOLSLib

Module modSaveFiles

    Dim bReturnVal As Boolean = False
    Dim sPatternFile As String = ""
    Dim sPatternFilePath As String = ""

    ''' <summary>
    ''' Saves the pattern under Patterns by body type and garment, then saves the front and back
    ''' views into the Tech Drawing reports path, and records the style as open.
    ''' </summary>
    Friend Sub SavePatterns()

        Dim sFileName As String
        Dim REPORTS_PATH As String = "", sPath As String = ""

        ' Get reports access path
        GetReportsFilePath("Tech Drawing", REPORTS_PATH, sPath)

        ' GetReportsFilePath runs before this Try, so its exceptions reach the caller.
        Try

            Dim sGarmentType As String = GetGarmentTypeName(giGarmentType)

            Select Case udtGlobal.BodyType
                Case enumGarmentSex.enuMens
                    sPatternFilePath = gsSystemPath + "\Patterns\Men\" & sGarmentType & "\"

                Case enumGarmentSex.enuChildrens
                    sPatternFilePath = gsSystemPath + "\Patterns\Children\" & sGarmentType & "\"

                ' Any body type other than men or children is saved to the Women folder.
                Case Else
                    sPatternFilePath = gsSystemPath + "\Patterns\Women\" & sGarmentType & "\"

            End Select

            ' This will save to the correct folder, but can NOT
            ' save as a layer 14 drawing.  Seams and moved pattern
            ' pieces will go back to layer 14, pleasr.
            sPatternFile = sPatternFilePath & udtStyle.StyleName & ".pat"
            ' This is set before saving, so it changes even when SaveLAS fails.
            udtFilePaths.LastCADSavePath = sPatternFilePath

            bReturnVal = CADAll.SaveLAS(sPatternFile)

            If bReturnVal Then

                ' Set only when the save succeeds, and never cleared here.
                gbTorsoFile = True

            End If

            ' Make sure all erased stuff from Front
            ' and Back View drawings is wiped out  
            ' so the files will be as small as possible 
            ' for space and that pesky seam issue
            CAD2.PurgeErased()
            CAD2.UnloadUnusedSymbolDefinitions()

            CAD3.PurgeErased()
            CAD3.UnloadUnusedSymbolDefinitions()

            ' Save Front View  
            sFileName = udtStyle.StyleName & "_FrontView.tdr"
            ' This is plain concatenation, so sPath must end with a path separator.
            bReturnVal = bReturnVal And CAD2.SaveLAS(sPath + sFileName)

            ' Save Back View
            sFileName = udtStyle.StyleName & "_BackView.tdr"
            bReturnVal = bReturnVal And CAD3.SaveLAS(sPath + sFileName)

            ' Get rid of Front and Back View names
            ' to show correct paths to CAD Ref Images
            CAD2.ClearDrawing()
            CAD3.ClearDrawing()

            LoadDrawingSymbolFiles()

            ' Set only when every SaveLAS call succeeded.
            If bReturnVal Then
                gbPatternsSaved = True

                ' Store pattern name and update settings
                udtGlobal.OpenStyleName = udtStyle.StyleName
                UpdateSettings()
            End If


        Catch ex As Exception

            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(SubName, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Puts every item of the active drawing on standard layers. All items go to layer 14 first,
    ''' then later passes move seams, markings and symbols out and recolour them.
    ''' </summary>
    Friend Sub ChangeCameoLayers()

        Dim strFileName As String = ""

        Dim ppVarName As Long = -1
        Dim boolAnyErasedFound As Boolean
        ' Preview stays off while items are edited and is turned back on at the end.
        gActiveCAD.SetPreviewMode(False)
        boolAnyErasedFound = gActiveCAD.SelectAll()
        If boolAnyErasedFound = True Then CADAll.ExplodeTool()
        CADAll.UnloadUnusedSymbolDefinitions()
        CADAll.PurgeErased()
        gActiveCAD.DeSelectAll()

        ' This blanket move comes first so the later passes can override it. Items no later filter
        ' matches stay on layer 14.
        gActiveCAD.SelectAll()
        boolAnyErasedFound = gActiveCAD.FirstSelected(ppVarName)
        ' Do...Loop While runs its body once before testing, so this check keeps it off an empty
        ' selection.
        If gActiveCAD.IsAnythingSelected() = True Then
            Do       'Look at every erased item one-at-a-time
                gActiveCAD.SetLayer(ppVarName, 14)
                boolAnyErasedFound = gActiveCAD.NextSelected(ppVarName)
            Loop While boolAnyErasedFound
        End If
        gActiveCAD.ClearSelectionFilter()       'This call clears the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, colSeams, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        gActiveCAD.SelectAll()
        boolAnyErasedFound = gActiveCAD.FirstSelected(ppVarName)
        If gActiveCAD.IsAnythingSelected() = True Then
            Do       'Look at every erased item one-at-a-time
                gActiveCAD.SetLayer(ppVarName, 1)
                gActiveCAD.SetColor(ppVarName, colBoundary)
                boolAnyErasedFound = gActiveCAD.NextSelected(ppVarName)
            Loop While boolAnyErasedFound
        End If
        gActiveCAD.ClearSelectionFilter()       'This call clears the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, colMarking, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        gActiveCAD.SelectAll()
        boolAnyErasedFound = gActiveCAD.FirstSelected(ppVarName)
        If gActiveCAD.IsAnythingSelected() = True Then
            Do       'Look at every erased item one-at-a-time
                gActiveCAD.SetLayer(ppVarName, 8)
                gActiveCAD.SetColor(ppVarName, colInternalLine)
                boolAnyErasedFound = gActiveCAD.NextSelected(ppVarName)
            Loop While boolAnyErasedFound
        End If
        gActiveCAD.ClearSelectionFilter()       'This call clears the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(Symbols, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        gActiveCAD.SelectAll()
        boolAnyErasedFound = gActiveCAD.FirstSelected(ppVarName)
        If gActiveCAD.IsAnythingSelected() = True Then
            Do       'Look at every erased item one-at-a-time
                gActiveCAD.SetLayer(ppVarName, 15)
                gActiveCAD.SetColor(ppVarName, colText)
                boolAnyErasedFound = gActiveCAD.NextSelected(ppVarName)
            Loop While boolAnyErasedFound
        End If
        gActiveCAD.ClearSelectionFilter()       'This call clears the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()

        gActiveCAD.DeSelectAll()
        ' This runs after the layer moves, so it matches items on the layers they were just given.
        gActiveCAD.SetSelectionFilter(-1, conSewLayer, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        gActiveCAD.SelectAll()
        boolAnyErasedFound = gActiveCAD.FirstSelected(ppVarName)
        If gActiveCAD.IsAnythingSelected() = True Then
            Do       'Look at every erased item one-at-a-time
                gActiveCAD.SetColor(ppVarName, colSewLines)
                boolAnyErasedFound = gActiveCAD.NextSelected(ppVarName)
            Loop While boolAnyErasedFound
        End If
        gActiveCAD.ClearSelectionFilter()       'This call clears the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()

        gActiveCAD.ZoomAllTool()
        gActiveCAD.SetPreviewMode(True)

    End Sub

End Module
