' Builds, toggles and removes a snap grid kept on CAD layer 18. GridEvent first calls DeleteGrid
' to clear any old grid, switches color and layer, draws the grid lines and a white center point
' per cell, then restores Obj's color and layer, zooms to all and closes the docker. DrawGrid
' toggles an existing grid's visibility, or, when layer 18 is empty, sets glCurrUserTool to 1063
' and opens the docker instead of drawing. DeleteGrid erases layer 18 through a selection filter
' and always resets glCurrUserTool to 0.
Imports CADEngine.NET

Module modGridTools
#Region "Grid Routines"
    Friend Sub GridEvent(ByVal dHeight As Double, ByVal dWidth As Double, ByVal iNumRows As Integer, ByVal iNumCols As Integer)
        Dim i As Integer
        Dim j As Integer
        Dim dpP0 As Point2d
        Dim dpP1 As Point2d
        Dim dVert As Double
        Dim dHor As Double
        Dim lIndex As Long = -1
        Try
            Call DeleteGrid() 'delete any previous grids
            Call gActiveCAD.SetColor(-1, GridColor)
            Call gActiveCAD.SetLayer(-1, 18)
            Call gActiveCAD.SetLayerLock(18, True)
            ' Each pass draws a rectangle from the origin to the far corner of cell (i, j), so the
            ' overlapping rectangles together trace every grid line. With dWidth 3, dHeight 2 and
            ' a 2 by 2 grid the rectangles end at (3,2), (6,2), (3,4) and (6,4), and the center
            ' points land at (1.5,1), (4.5,1), (1.5,3) and (4.5,3). Zero rows or columns draw
            ' nothing.
            For i = 0 To iNumRows - 1
                For j = 0 To iNumCols - 1
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = dHeight + dVert
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = dHeight + dVert
                    dpP1.X = dWidth + dHor
                    dpP1.Y = dHeight + dVert
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = dWidth + dHor
                    dpP0.Y = dHeight + dVert
                    dpP1.X = dWidth + dHor
                    dpP1.Y = 0
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = dWidth + dHor
                    dpP1.Y = 0
                    Call AddLineBP(dpP0, dpP1)
                    dpP1.X = (dWidth / 2) + dHor 'add midpoint of grid for snap
                    dpP1.Y = (dHeight / 2) + dVert 'add midpoint of grid for snap
                    Call AddPointBP(dpP1)
                    Dim bRet As Boolean = gActiveCAD.Last(lIndex)
                    If bRet Then
                        gActiveCAD.SetColor(lIndex, Color.White)
                    End If
                    dHor = dHor + dWidth
                Next j
                dHor = 0
                dVert = dVert + dHeight
            Next i
            ' On an exception inside the loop, control jumps to GeneralError, so this restore of
            ' Obj's color and layer is skipped.
            Call gActiveCAD.SetColor(-1, Obj.Color)
            Call gActiveCAD.SetLayer(-1, Obj.Layer)
            Call gActiveCAD.SetConstructionPoint(False)
            Call gActiveCAD.ZoomAllTool()
            Call CADMouseEvents.CloseDocker()
        Catch ex As Exception
            Dim CurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(CurrentProcedure, ex)
            Exit Sub
        End Try
    End Sub
    Friend Sub DrawGrid()
        If gActiveCAD.GetLayerHasData(18) Then
            ' Lock follows visibility: hiding the grid unlocks layer 18 and showing it locks it
            ' again.
            If gActiveCAD.GetLayerDisplay(18) Then
                gActiveCAD.SetLayerLock(18, False)
                gActiveCAD.SetLayerDisplay(18, False)
            Else
                gActiveCAD.SetLayerLock(18, True)
                gActiveCAD.SetLayerDisplay(18, True)
            End If
            gActiveCAD.RedrawTool()
        Else
            glCurrUserTool = 1063
            Call CADMouseEvents.ShowDocker()
        End If
    End Sub
    Friend Sub DeleteGrid()
        If gActiveCAD.GetLayerHasData(18) Then
            gActiveCAD.SetLayerLock(18, False)
            Dim bFilterSet As Boolean = gActiveCAD.SetSelectionFilter(-1, 18, -1, -1, -1)
            If bFilterSet Then gActiveCAD.SetSelectionFilterActive(True)
            bFilterSet = gActiveCAD.SelectAll()
            Call gActiveCAD.EraseSelected()
            Call gActiveCAD.PurgeErased()
            Call gActiveCAD.ClearSelectionFilter()
            Call gActiveCAD.SetSelectionFilterActive(False)
            bFilterSet = gActiveCAD.DeSelectAll
            gActiveCAD.RedrawTool()
        End If
        glCurrUserTool = 0
    End Sub
#End Region
End Module
