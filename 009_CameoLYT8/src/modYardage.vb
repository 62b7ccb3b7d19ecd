' Keeps the layout drawing in the CAD control in step with the placed pattern pieces.
' CurrentLength is the main entry point. CheckPieces measures how far the pattern blocks reach and
' sets udtLayout.MaxX, and FLength is rounded from that value. EraseWalls and DrawRectangle then
' rebuild the fabric outline, selvage and fold lines, AddSpreadText rebuilds the fold labels, and
' the layout text and stripe plaid are rebuilt after them. The routines share state through
' udtLayout, udtGlobal, udtText, udtPrintInfo and the current drawing defaults of gActiveCAD, and
' each layer has one job: 46 holds the outline, 22 the guides, 19 the text and 20 the fold labels.
' The erase and group helpers filter a selection to one layer and clear the filter afterward, so
' later SelectAll calls see every layer again.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports CADEngineCAMEO
Module modYardage
    Friend iResetFlag As Integer = 0
    'FUNCTION TO CHECK FOR ENTITIES THAT ARE NOT BLOCKS
    Friend Function CheckForAllBlocks() As Boolean
        ' Walks every entity with First and Next and returns True at the first valid one that is
        ' not a block reference and is not on layer 41. If there is no such entity, or an
        ' exception is raised, the function returns its default of False.
        Dim lBlockHandle As Long
        Dim lKind As Long
        Dim lLayer As Long
        Dim bFound As Boolean
        lBlockHandle = -1
        Try
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.First(lBlockHandle)
            Do While bFound = True
                lKind = gActiveCAD.GetKind(lBlockHandle)
                If gActiveCAD.IsValid(lBlockHandle) Then
                    If lKind <> enumEntityKind.ekBLOCKREFENTITY Then
                        lLayer = gActiveCAD.GetLayer(lBlockHandle)
                        ' A non-block entity on layer 41 does not count, so the scan goes on past
                        ' it.
                        If lLayer <> 41 Then
                            CheckForAllBlocks = True
                            Exit Do
                        End If
                    End If
                End If
                ' The walk stops when Next reports no further entity, or sooner through Exit Do
                ' once a match is found.
                bFound = gActiveCAD.Next(lBlockHandle)
            Loop
        Catch ex As Exception
            ' GeneralError receives the name of the current method, so the report names the
            ' routine that failed. The routine then ends, keeping whatever it had already changed
            ' in the drawing.
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Function
    'FUNCTION TO ARRANGE PATTERNS
    Friend Sub ArrangePatterns()
        ' Zooms to the drawing extents and reads them back through GetCurrentZoomBP. If the lowest
        ' X or the lowest Y is negative, it selects everything and moves it with MoveSelectedBP,
        ' using point (0,-40) and offset (0,40), and then zooms to the extents again.
        Dim pLoc As Point2d
        Dim pOffset As Point2d
        Dim pMin As Point2d
        Dim pMax As Point2d
        Try
            'zoom all
            gActiveCAD.ZoomAllTool()
            'get extents so we can know if patterns are off layout
            modFunctionCalls.GetCurrentZoomBP(pMin, pMax)
            'define points for moving token
            If pMin.X < 0 Or pMin.Y < 0 Then
                ' The test uses Or, so a negative X alone or a negative Y alone is enough to
                ' trigger the move.
                pLoc.X = 0
                pLoc.Y = -40
                pOffset.X = 0
                pOffset.Y = 40
                gActiveCAD.SelectAll()
                ' The move is skipped when SelectAll leaves nothing selected, as happens on an
                ' empty drawing.
                If gActiveCAD.IsAnythingSelected Then
                    modFunctionCalls.MoveSelectedBP(pLoc, pOffset)
                End If
            End If
            ' Zooming a second time makes the view cover the entities at their new positions.
            gActiveCAD.ZoomAllTool()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO CHECK PIECES AGAINST LAYOUT LENGTH
    Friend Function CheckPieces() As Double
        ' Finds the farthest right edge of the pattern blocks that reach into the fabric area,
        ' stores it in udtLayout.MaxX and returns it. Only block references are measured, and
        ' their extents come from GetEntityExtentsBP.
        Dim pMin As Point2d
        Dim pMax As Point2d
        Dim lBlockHandle As Long
        Dim lKind As Long
        Dim bFound As Boolean
        Dim dMaxX As Double
        lBlockHandle = -1
        dMaxX = 0
        Try
            'deselect everything
            bFound = gActiveCAD.DeSelectAll()
            'select first entity
            bFound = gActiveCAD.First(lBlockHandle)
            'loop through each entity
            Do While bFound = True
                'get the entities kind
                lKind = gActiveCAD.GetKind(lBlockHandle)
                'check if it is a valid entity
                If gActiveCAD.IsValid(lBlockHandle) Then
                    'check if it is a block
                    If lKind = enumEntityKind.ekBLOCKREFENTITY Then
                        'get block extents
                        modFunctionCalls.GetEntityExtentsBP(lBlockHandle, pMin, pMax)
                        ' A block counts only if its lower extent drops below Y = 0, where the
                        ' fabric that DrawRectangle draws from Y = 0 down to -FWidth begins. A
                        ' block lying wholly above Y = 0 is ignored. Example: blocks with max X 30
                        ' and 55, both with min Y -4, give 55.
                        If pMin.Y < 0 Then
                            If pMax.X > dMaxX Then
                                dMaxX = pMax.X
                            End If
                        End If
                    End If
                End If
                'get next entity
                bFound = gActiveCAD.Next(lBlockHandle)
            Loop
            ' When no block qualifies, the length falls back to 72, so an empty layout still gets
            ' a rectangle. Blocks whose max X is 0 or negative never raise dMaxX above 0, so they
            ' lead to the same fallback.
            If dMaxX = 0 Then
                dMaxX = 72
            End If
            'store furthest X as layout length
            udtLayout.MaxX = dMaxX
            ' The value is both stored in MaxX and returned, and CurrentLength assigns the return
            ' to MaxX again, so the two agree. If an exception is raised, the return stays 0.
            CheckPieces = dMaxX
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
            Exit Function
        End Try
    End Function
    'FUNCTION TO DRAW RECTANGLE
    Friend Sub DrawRectangle()
        ' Draws the fabric outline from the origin, right to FLength and down to -FWidth, and then
        ' adds the selvage or fold lines chosen by SpreadType. Example: FLength 90 and FWidth 60
        ' give corners (0,0), (90,0), (90,-60) and (0,-60).
        Try
            Dim pBL As Point2d
            pBL.X = 0
            pBL.Y = 0
            Dim pBR As Point2d
            pBR.X = udtLayout.FLength
            pBR.Y = 0
            Dim pTR As Point2d
            pTR.X = udtLayout.FLength
            pTR.Y = -udtLayout.FWidth
            Dim pTL As Point2d
            pTL.X = 0
            pTL.Y = -udtLayout.FWidth
            'draw rectangle
            gActiveCAD.SetLayer(-1, 46)
            ' Handle -1 sets the defaults that the following AddLineBP calls use. Layer 46 is made
            ' current first, so every line drawn here lands where EraseWalls looks for it.
            gActiveCAD.SetColor(-1, Color.CornflowerBlue)
            gActiveCAD.SetLineWidth(-1, 2)
            modFunctionCalls.AddLineBP(pTL, pBL)
            modFunctionCalls.AddLineBP(pBL, pBR)
            modFunctionCalls.AddLineBP(pTR, pTL)
            ' The right side at X = FLength is drawn last, in red and at width 3, so the end of
            ' the current length stands out from the other three sides.
            gActiveCAD.SetLineWidth(-1, 3)
            gActiveCAD.SetColor(-1, Color.Red)
            modFunctionCalls.AddLineBP(pBR, pTR)
            'draw selvage
            If udtLayout.SpreadType = "Flat" Or udtLayout.SpreadType = "Faced" Then
                ' Flat and Faced measure each selvage inward from its own edge. The top line sits
                ' TopSelvage below Y = 0, and the bottom line sits BottomSelvage above -FWidth.
                ' Example: FWidth 60 and BottomSelvage 1.5 put the bottom line at Y = -58.5. A
                ' selvage of 0 draws no line.
                If udtLayout.TopSelvage > 0 Then
                    Dim pTL1 As Point2d
                    pTL1.X = 0
                    pTL1.Y = -udtLayout.TopSelvage
                    Dim pTR2 As Point2d
                    pTR2.X = udtLayout.FLength
                    pTR2.Y = -udtLayout.TopSelvage
                    gActiveCAD.SetLineWidth(-1, 2)
                    ' Line type 18 is used for every selvage line in this routine, while the
                    ' Center Selvage middle line uses type 0.
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, Color.CornflowerBlue)
                    modFunctionCalls.AddLineBP(pTL1, pTR2)
                End If
                If udtLayout.BottomSelvage > 0 Then
                    Dim pBL1 As Point2d
                    pBL1.X = 0
                    pBL1.Y = -(udtLayout.FWidth - udtLayout.BottomSelvage)
                    Dim pBR1 As Point2d
                    pBR1.X = udtLayout.FLength
                    pBR1.Y = -(udtLayout.FWidth - udtLayout.BottomSelvage)
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, Color.CornflowerBlue)
                    modFunctionCalls.AddLineBP(pBL1, pBR1)
                End If
            ElseIf udtLayout.SpreadType = "Folded" Then
                ' Folded draws only one selvage line, for the larger selvage, measured from Y = 0.
                ' Example: TopSelvage 1 and BottomSelvage 2 fail this test and pass the next one,
                ' which draws a single line at Y = -2.
                If udtLayout.TopSelvage > 0 And udtLayout.TopSelvage > udtLayout.BottomSelvage Then
                    Dim pTL1 As Point2d
                    pTL1.X = 0
                    pTL1.Y = -udtLayout.TopSelvage
                    Dim pTR2 As Point2d
                    pTR2.X = udtLayout.FLength
                    pTR2.Y = -udtLayout.TopSelvage
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, Color.Blue)
                    modFunctionCalls.AddLineBP(pTL1, pTR2)
                End If
                ' This branch is the mirror of the one above: the bottom selvage wins only when it
                ' is strictly larger.
                If udtLayout.BottomSelvage > 0 And udtLayout.BottomSelvage > udtLayout.TopSelvage Then
                    Dim pTL1 As Point2d
                    pTL1.X = 0
                    pTL1.Y = -udtLayout.BottomSelvage
                    Dim pTR2 As Point2d
                    pTR2.X = udtLayout.FLength
                    pTR2.Y = -udtLayout.BottomSelvage
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, Color.Blue)
                    modFunctionCalls.AddLineBP(pTL1, pTR2)
                End If
                ' When both selvages are positive and equal, neither strict test above passes, so
                ' this branch draws the single line at that shared distance. Two selvages of zero
                ' draw nothing.
                If udtLayout.TopSelvage > 0 And udtLayout.BottomSelvage > 0 And udtLayout.TopSelvage = udtLayout.BottomSelvage Then
                    Dim pTL1 As Point2d
                    pTL1.X = 0
                    pTL1.Y = -udtLayout.BottomSelvage
                    Dim pTR2 As Point2d
                    pTR2.X = udtLayout.FLength
                    pTR2.Y = -udtLayout.BottomSelvage
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, Color.Blue)
                    modFunctionCalls.AddLineBP(pTL1, pTR2)
                End If
            ElseIf udtLayout.SpreadType = "Center Selvage" Then
                'draw foldline
                Dim pTL1 As Point2d
                ' Center Selvage draws a type 0 line across the middle of the fabric at Y =
                ' -FWidth/2 and measures both selvages from that line instead of from the edges.
                pTL1.X = 0
                pTL1.Y = -(udtLayout.FWidth / 2)
                Dim pTR2 As Point2d
                pTR2.X = udtLayout.FLength
                pTR2.Y = -(udtLayout.FWidth / 2)
                gActiveCAD.SetLineWidth(-1, 2)
                gActiveCAD.SetLineType(-1, 0)
                gActiveCAD.SetColor(-1, Color.Blue)
                modFunctionCalls.AddLineBP(pTL1, pTR2)
                If udtLayout.TopSelvage > 0 Then
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, Color.Blue)
                    pTL1.X = 0
                    ' TopSelvage is added to the half width, so its line falls below the middle.
                    ' Example: FWidth 60 and TopSelvage 1 give Y = -31.
                    pTL1.Y = -((udtLayout.FWidth / 2) + udtLayout.TopSelvage)
                    pTR2.X = udtLayout.FLength
                    pTR2.Y = -((udtLayout.FWidth / 2) + udtLayout.TopSelvage)
                    modFunctionCalls.AddLineBP(pTL1, pTR2)
                End If
                If udtLayout.BottomSelvage > 0 Then
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, Color.Blue)
                    pTL1.X = 0
                    ' BottomSelvage is subtracted from the half width, so its line falls above the
                    ' middle. Example: FWidth 60 and BottomSelvage 1 give Y = -29.
                    pTL1.Y = -((udtLayout.FWidth / 2) - udtLayout.BottomSelvage)
                    pTR2.X = udtLayout.FLength
                    pTR2.Y = -((udtLayout.FWidth / 2) - udtLayout.BottomSelvage)
                    modFunctionCalls.AddLineBP(pTL1, pTR2)
                End If
            End If
            ' Color, width and line type are reset so that later entities do not inherit the red
            ' or selvage styling.
            gActiveCAD.SetColor(-1, Color.Blue)
            gActiveCAD.SetLineWidth(-1, 0)
            gActiveCAD.SetLineType(-1, 0)
            gActiveCAD.ZoomAllTool()
            ' Layer 46 is locked once the outline is drawn, and EraseWalls unlocks it before
            ' erasing. Layer 16 becomes the current layer and is unlocked for later drawing.
            gActiveCAD.SetLayerLock(46, True)
            gActiveCAD.SetLayer(-1, 16)
            gActiveCAD.SetLayerLock(16, False)
            ' Guides are stretched to the new size only if layer 22 holds any. RedrawGuides
            ' finishes with layer 46 current, so after this routine the current layer is 46 when
            ' guides exist and 16 otherwise.
            If gActiveCAD.GetLayerHasData(22) Then
                RedrawGuides()
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO REDRAW GUIDES
    Friend Sub RedrawGuides()
        ' Replaces every guide on layer 22 with one stretched to the current fabric. A vertical
        ' guide keeps its X and runs from Y = 0 to -FWidth. A horizontal guide keeps its Y and
        ' runs from X = 0 to FLength. A guide that is neither is erased and not redrawn.
        Dim point1 As Point2d
        ' Reads each guide's points 0 and 1 before marking the guide erased. Only the coordinate
        ' across the guide's run is kept. Example: a vertical guide from (12,-5) to (12,-40) is
        ' redrawn from (12,0) to (12,-FWidth).
        Dim point2 As Point2d
        Dim bFound As Boolean
        Dim lHandle As Long = 0
        Try
            'set variables
            gActiveCAD.SetColor(-1, colGuideColor)
            ' Color, layer 22 and glGuideWidth are set as the current defaults before the loop,
            ' ahead of the AddGuideLineBP calls that create the replacement guides.
            gActiveCAD.SetLayer(-1, 22)
            gActiveCAD.SetLineWidth(-1, glGuideWidth)
            'erase all guides
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.GetLayerHasData(22)
            If bFound = True Then
                ' The filter limits SelectAll to layer 22, so only guides are read and erased. The
                ' loop runs only if the filter and the selection both succeed.
                bFound = gActiveCAD.SetSelectionFilter(-1, 22, -1, -1, -1)
                If bFound = True Then gActiveCAD.SetSelectionFilterActive(True)
                bFound = gActiveCAD.SelectAll
                If bFound = True Then bFound = gActiveCAD.FirstSelected(lHandle)
                Do While bFound = True
                    modFunctionCalls.GetPointBP(lHandle, 0, point1)
                    modFunctionCalls.GetPointBP(lHandle, 1, point2)
                    ' Marking the old guide erased comes before the replacement is added. All
                    ' erased entities are purged once, after the loop ends.
                    gActiveCAD.SetErased(lHandle, True)
                    If point1.X = point2.X Then
                        point1.Y = 0
                        point2.Y = -udtLayout.FWidth
                        modFunctionCalls.AddGuideLineBP(point1, point2)
                    ElseIf point1.Y = point2.Y Then
                        point1.X = 0
                        point2.X = udtLayout.FLength
                        modFunctionCalls.AddGuideLineBP(point1, point2)
                    End If
                    ' NextSelected moves on through the guides selected before the loop. When it
                    ' reports no more, the loop ends.
                    bFound = gActiveCAD.NextSelected(lHandle)
                Loop
            End If
            ' Purging and clearing the selection and filter leave SelectAll unfiltered for later
            ' callers. The current layer returns to 46, with black and width 0 as defaults.
            gActiveCAD.PurgeErased()
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.SetLayer(-1, 46)
            gActiveCAD.SetColor(-1, Color.Black)
            gActiveCAD.SetLineWidth(-1, 0)
            gActiveCAD.ZoomAllTool()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO ERASE WALLS
    Friend Sub EraseWalls()
        Try
            Dim bFound As Boolean
            ' DrawRectangle locks layer 46, so it is unlocked before its entities are selected. It
            ' stays unlocked until DrawRectangle locks it again.
            gActiveCAD.SetLayerLock(46, False)
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.GetLayerHasData(46)
            If bFound = True Then
                ' Only layer 46 passes the filter, so the outline, selvage and fold lines are
                ' erased while pieces, guides and text stay in place.
                gActiveCAD.SetSelectionFilter(-1, 46, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)
                bFound = gActiveCAD.SelectAll()
                If bFound = True Then gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
            End If
            ' The selection and filter are cleared whether or not the layer had data, which leaves
            ' SelectAll unfiltered for the next caller.
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(False)
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO ERASE GUIDELINES
    Friend Sub EraseGuides()
        Try
            Dim bFound As Boolean
            ' Runs the same select, erase and purge pass as EraseWalls, but on guide layer 22.
            ' Nothing in this module locks that layer, so no unlock step comes first.
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.GetLayerHasData(22)
            If bFound = True Then
                gActiveCAD.SetSelectionFilter(-1, 22, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)
                bFound = gActiveCAD.SelectAll()
                If bFound = True Then gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(False)
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO CALCULATE LAYOUT LENGTH
    Friend Sub CurrentLength()
        ' Recomputes the layout length from the placed pieces and rebuilds everything drawn from
        ' it. Order matters here: CheckPieces must set MaxX before FLength is derived, and FLength
        ' must be set before DrawRectangle, AddSpreadText, the layout text and the stripe plaid
        ' read it.
        Dim sFullLength As String = ""
        Try
            'turn off controls
            gActiveCAD.Visible = False
            'check pieces against layout length
            udtLayout.MaxX = 0
            ' MaxX is cleared and then overwritten by CheckPieces, which falls back to 72 when no
            ' piece reaches into the fabric.
            udtLayout.MaxX = CheckPieces()
            'get total length
            udtLayout.FLength = Math.Round(udtLayout.MaxX, 2)
            ' FLength is MaxX rounded to two places, and the first display string scales it by
            ' dUnits. Example: MaxX 90.456 with dUnits 1 gives FLength 90.46 and the text "90.46"
            ' followed by sUnits.
            Dim sFtLength As String = Math.Round(udtLayout.FLength * udtGlobal.dUnits, 2) & " " & udtGlobal.sUnits
            ' English divides inches by 36 to get yards, so FLength 90 shows 2.5. Metric scales by
            ' dUnits and then by 0.01, so with a factor of 2.54, FLength 100 shows 2.54. Any other
            ' iUnits value leaves the yardage text empty.
            Select Case udtGlobal.iUnits
                'ENGLISH
                Case 0
                    'calculate yardage
                    sFullLength = Math.Round(udtLayout.FLength / 36, 2) & " " & udtGlobal.sYdUnits
                    'METRIC
                Case 1
                    'calculate yardage
                    sFullLength = Math.Round(udtLayout.FLength * udtGlobal.dUnits * 0.01, 2) & " " & udtGlobal.sYdUnits
            End Select
            'display current layout length / yardage
            frmYardage.lblCurrLengthIns.Caption = "Current Length: " & sFtLength & " / " & sFullLength
            'draw layout rectangle
            udtLayout.DisplayLength = Math.Round(udtLayout.FLength * udtGlobal.dUnits, 2)
            'erase walls
            modYardage.EraseWalls()
            'erase stripe plaid
            modStripesDBRecords.EraseStripePlaid()
            'draw rectangle
            modYardage.DrawRectangle()
            'draw spread type text
            AddSpreadText()
            'get symbol count
            modCommands.GetSymbolCount()
            'check for text layer
            If gActiveCAD.GetLayerHasData(19) = True Then
                'erase layout text
                modYardage.EraseLayoutText()
                'redraw layout text
                modYardage.AddLayoutText()
            End If
            'check for stripe plaid
            If gbShowStripePlaid = True Then
                ' Before this point, EraseWalls and EraseStripePlaid remove the old drawing ahead
                ' of DrawRectangle, and the text on layer 19 is erased and added again only if
                ' some existed, so a layout without text stays without it. The plaid is drawn
                ' again only when the global show flag is on and the layout names a plaid.
                If Not udtLayout.StripePlaid = "" And Not udtLayout.StripePlaid = vbNullString Then
                    'set defaults
                    udtStripe.StripePlaidName = udtLayout.StripePlaid
                    ' udtStripe gets the plaid name and the new FLength before
                    ' ShowStripePlaidOnLayout runs, so the plaid spans the recalculated length.
                    udtStripe.StripeFLength = udtLayout.FLength
                    modStripesDBRecords.ShowStripePlaidOnLayout()
                End If
            End If
            'turn on controls
            gActiveCAD.Visible = True
            'redraw layout
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO ADD SPREAD TEXT
    Friend Sub AddSpreadText()
        ' Replaces the "Foldline" labels on layer 20 to match SpreadType. EraseFoldline runs
        ' first, so repeated calls do not stack labels. Flat, Faced and any other spread type end
        ' with no label.
        Try
            'erase foldline
            EraseFoldline()
            'add foldline text
            Dim p As Point2d
            ' Folded places one label at X = 1, two units below the lower edge of the fabric. With
            ' FWidth 60 that is Y = -62.
            If udtLayout.SpreadType = "Folded" Then
                'define point
                p.X = 1
                p.Y = -(udtLayout.FWidth + 2)
                gActiveCAD.SetTextAngle(-1, 0)
                gActiveCAD.SetTextHeight(-1, 1)
                gActiveCAD.SetLayer(-1, 20)
                modFunctionCalls.AddTextBP(p, "Foldline")
            ElseIf udtLayout.SpreadType = "Tube" Or udtLayout.SpreadType = "Center Selvage" Then
                'add foldline text
                p.X = 1
                ' Tube and Center Selvage label both edges: one label just above the top at Y = 1,
                ' and one below the fabric at the same position that Folded uses.
                p.Y = 1
                gActiveCAD.SetTextAngle(-1, 0)
                gActiveCAD.SetTextHeight(-1, 1)
                gActiveCAD.SetLayer(-1, 20)
                modFunctionCalls.AddTextBP(p, "Foldline")
                p.X = 1
                p.Y = -(udtLayout.FWidth + 2)
                gActiveCAD.SetTextAngle(-1, 0)
                gActiveCAD.SetTextHeight(-1, 1)
                gActiveCAD.SetLayer(-1, 20)
                modFunctionCalls.AddTextBP(p, "Foldline")
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO CHECK FOR MIRROR LINE
    Friend Function CheckForMirrorLine() As Boolean
        ' Needs a block reference to be selected. The symbol name of the first selected entity
        ' opens its definition, and the definition's entities are scanned for MirrorXData 202 or
        ' layer 6. The function returns True at the first match and False otherwise.
        Dim bFound As Boolean
        Dim lBlockHandle As Long
        Dim lInsHandle As Long
        Dim sBlocknName As String
        Dim lXData As Long
        Dim lLayer As Long
        lBlockHandle = -1
        lInsHandle = -1
        Try
            gActiveCAD.FirstSelected(lInsHandle)
            sBlocknName = gActiveCAD.GetSymbolName(lInsHandle)
            gActiveCAD.SetDefSection(sBlocknName)
            bFound = gActiveCAD.First(lBlockHandle)
            Do While bFound = True
                lLayer = gActiveCAD.GetLayer(lBlockHandle)
                lXData = gActiveCAD.GetXData(lBlockHandle, enumXData.MirrorXData)
                If lXData = 202 Or lLayer = 6 Then
                    CheckForMirrorLine = True
                    Exit Do
                End If
                bFound = gActiveCAD.Next(lBlockHandle)
            Loop
            ' SetEntitySection switches back from the symbol definition to the drawing, so later
            ' First and Next calls walk the drawing again.
            gActiveCAD.SetEntitySection()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Function
    'FUNCTION TO CALCULATE PATTERN SIZE LAYER
    Friend Function GetPatternSizeLayer(SymHandle As Long) As Long
        Dim sPatternName As String
        Dim bFound As Boolean
        sPatternName = gActiveCAD.GetSymbolName(SymHandle)
        bFound = gActiveCAD.SetDefSection(sPatternName)
        bFound = gActiveCAD.SetEntitySection()
    End Function
    'FUNCTION TO CHECK IF PATTERN HAS A GRAIN LINE
    Friend Function CheckForGrainLine(SymHandle As Integer) As Boolean
        ' Scans the definition behind SymHandle for the first entity whose xdata slot 5 holds 203
        ' or that lies on the grain-line layer. It returns True only if that entity's two end
        ' points share an X, that is, the line runs vertically. Example: (2,-1) to (2,-20) gives
        ' True, while (2,-1) to (5,-20) gives False.
        Dim bFound As Boolean
        Dim lBlockHandle As Long
        Dim sBlocknName As String
        Dim lXData As Long
        Dim pStart As Point2d
        Dim pEnd As Point2d
        Dim bGrainFound As Boolean = False
        Dim lLayer As Long
        Try
            lBlockHandle = -1
            sBlocknName = gActiveCAD.GetSymbolName(SymHandle)
            gActiveCAD.SetDefSection(sBlocknName)
            'check for grain line
            bFound = gActiveCAD.First(lBlockHandle)
            Do While bFound = True
                lLayer = gActiveCAD.GetLayer(lBlockHandle)
                lXData = gActiveCAD.GetXData(lBlockHandle, 5)
                If lXData = 203 Or lLayer = enumLayer.lyrGrainLine Then
                    modFunctionCalls.GetPointBP(lBlockHandle, 0, pStart)
                    modFunctionCalls.GetPointBP(lBlockHandle, 1, pEnd)
                    If pStart.X = pEnd.X Then
                        bGrainFound = True
                    End If
                    ' The scan stops at the first candidate even when it is not vertical, so a
                    ' later vertical candidate is never looked at.
                    Exit Do
                End If
                bFound = gActiveCAD.Next(lBlockHandle)
            Loop
            ' The drawing section is restored before the result is assigned. If no candidate is
            ' found, the result stays False.
            gActiveCAD.SetEntitySection()
            CheckForGrainLine = bGrainFound
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Function
    'FUNCTION TO CHECK IF PATTERN HAS A BIAS GRAIN LINE
    Friend Function CheckForBiasGrainLine(SymHandle As Integer) As Boolean
        ' Runs the same scan as CheckForGrainLine but matches xdata 211 or the bias-grain layer.
        ' It also returns True only when the first match is vertical.
        Dim bFound As Boolean
        Dim lBlockHandle As Long
        Dim sBlocknName As String
        Dim lXData As Long
        Dim pStart As Point2d
        Dim pEnd As Point2d
        Dim bGrainFound As Boolean = False
        Dim lLayer As Long
        Try
            lBlockHandle = -1
            sBlocknName = gActiveCAD.GetSymbolName(SymHandle)
            gActiveCAD.SetDefSection(sBlocknName)
            'check for bias line
            bFound = gActiveCAD.First(lBlockHandle)
            Do While bFound = True
                lLayer = gActiveCAD.GetLayer(lBlockHandle)
                lXData = gActiveCAD.GetXData(lBlockHandle, 5)
                If lXData = 211 Or lLayer = enumLayer.lyrBiasGrain Then
                    modFunctionCalls.GetPointBP(lBlockHandle, 0, pStart)
                    modFunctionCalls.GetPointBP(lBlockHandle, 1, pEnd)
                    If pStart.X = pEnd.X Then
                        bGrainFound = True
                    End If
                    Exit Do
                End If
                bFound = gActiveCAD.Next(lBlockHandle)
            Loop
            gActiveCAD.SetEntitySection()
            CheckForBiasGrainLine = bGrainFound
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Function
    'FUNCTION TO MIRROR PATTERNS
    Friend Sub MirrorPatterns()
        ' Needs the pattern's block reference to be selected. It explodes that block, mirrors the
        ' pieces about the pattern's mirror line, and builds a block again under the same name.
        Dim bFound As Boolean
        Dim lxData As Long
        Dim lBlockHandle As Long = -1
        Dim lXData1 As Long
        Dim pStartP As Point2d
        Dim pEndP As Point2d
        Dim sPatternName As String
        Dim lInsHandle As Long = -1
        Try
            'get pattern name
            bFound = gActiveCAD.FirstSelected(lInsHandle)
            ' The name is captured before the explode, because the reference is gone afterwards
            ' and the name is needed to build the block again.
            sPatternName = gActiveCAD.GetSymbolName(lInsHandle)
            'set symbol explode flag to false
            gActiveCAD.SetDoNotExplodeDef(sPatternName, False)
            'explode pattern
            gActiveCAD.ExplodeTool()
            ' After SetDoNotExplodeDef is set to False so that ExplodeTool can break the reference
            ' apart, erased entities are purged and definitions with no references left are
            ' unloaded before the name is reused.
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            'get mirror line
            bFound = gActiveCAD.First(lBlockHandle)
            Do While bFound = True
                ' Entities with nonzero AppID xdata are selected. The one with MirrorXData 202 or
                ' layer index 6 also supplies the mirror axis through its points 0 and 1.
                lxData = gActiveCAD.GetXData(lBlockHandle, enumXData.AppIDXData)
                If lxData <> 0 Then
                    lXData1 = gActiveCAD.GetLayerIndex(lBlockHandle)
                    lxData = gActiveCAD.GetXData(lBlockHandle, enumXData.MirrorXData)
                    If lxData = 202 Or lXData1 = 6 Then
                        modFunctionCalls.GetPointBP(lBlockHandle, 0, pStartP)
                        modFunctionCalls.GetPointBP(lBlockHandle, 1, pEndP)
                    End If
                    gActiveCAD.SetSelected(lBlockHandle, True)
                End If
                bFound = gActiveCAD.Next(lBlockHandle)
            Loop
            'mirror pieces
            If gActiveCAD.IsAnythingSelected Then
                ' The selected entities are mirrored about the line from pStartP to pEndP, and
                ' True is passed through to MirrorSelectedBP.
                modFunctionCalls.MirrorSelectedBP(pStartP, pEndP, True)
            End If
            gActiveCAD.DeSelectAll()
            'select patterns
            bFound = gActiveCAD.First(lBlockHandle)
            Do While bFound = True
                lxData = gActiveCAD.GetXData(lBlockHandle, enumXData.AppIDXData)
                If lxData > 0 Then
                    gActiveCAD.SetSelected(lBlockHandle, True)
                End If
                bFound = gActiveCAD.Next(lBlockHandle)
            Loop
            'group pattern as a block
            gActiveCAD.SetLayer(-1, 0)
            ' Layer 0 is made current for the block creation, and layer 46 becomes current again
            ' once the selection is cleared.
            If gActiveCAD.IsAnythingSelected Then
                bFound = gActiveCAD.SymbolCreateAutoRefPoint(sPatternName)
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetLayer(-1, 46)
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO ADD TEXT TO LAYOUT
    Friend Sub AddLayoutText()
        ' Writes the information lines chosen in udtPrintInfo to layer 19, as a column left of the
        ' fabric starting at X = -10. Y drops by TextHeight + 0.15 before each line. Example:
        ' TextHeight 0.5 puts the first line at Y = -0.65 and the second at -1.3.
        Dim ptLocation As Point2d
        Dim sText As String
        Dim sFtLength As String
        Dim sFullLength As String = ""
        ' The starting value 76 stays in use when udtText.Justify is not 0, 1 or 2.
        Dim ludtJustification As Short = 76
        Dim lHandle As Long
        Try
            'set variables
            gActiveCAD.SetLayer(-1, 19)
            gActiveCAD.SetTextFont(-1, udtText.FontName)
            gActiveCAD.SetColor(-1, udtText.TextColor)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
            gActiveCAD.SetTextAngle(-1, udtText.TextAngle)
            'gbJustify: 0 Left  1 Right 2 Center
            Select Case udtText.Justify
                Case 0
                    ludtJustification = enumTextJustification.BottomLeft
                Case 1
                    ludtJustification = enumTextJustification.BottomRight
                Case 2
                    ludtJustification = enumTextJustification.BottomCenter
            End Select
            gActiveCAD.SetTextJustification(-1, ludtJustification)
            ptLocation.X = -10
            ptLocation.Y = 0
            'layout name
            If udtPrintInfo.LayoutName = True Then
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                sText = "Layout Name: " & udtLayout.Name
                modFunctionCalls.AddTextBP(ptLocation, sText)
            End If
            'date
            If udtPrintInfo.LayoutDate = True Then
                ' An empty DateSaved is filled with today's date in udtLayout itself, so the
                ' change lasts beyond this call.
                If udtLayout.DateSaved = "" Then
                    udtLayout.DateSaved = Today
                End If
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                sText = "Date Created: " & CDate(udtLayout.DateSaved)
                modFunctionCalls.AddTextBP(ptLocation, sText)
            End If
            'spread type
            If udtPrintInfo.SpreadType = True Then
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                sText = "Spread Type: " & udtLayout.SpreadType
                modFunctionCalls.AddTextBP(ptLocation, sText)
            End If
            'material
            If udtPrintInfo.MaterialName = True Then
                If Not udtLayout.MaterialName = "" Then
                    ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                    sText = "Material Name: " & udtLayout.MaterialName
                    modFunctionCalls.AddTextBP(ptLocation, sText)
                End If
            End If
            If udtPrintInfo.MaterialGroup = True Then
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                sText = "Material Group: " & udtLayout.MaterialGroup
                modFunctionCalls.AddTextBP(ptLocation, sText)
            End If
            If udtPrintInfo.Width = True Then
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                sText = "Layout Width: " & udtLayout.DisplayWidth & " " & udtGlobal.sUnits
                modFunctionCalls.AddTextBP(ptLocation, sText)
            End If
            If udtPrintInfo.Length = True Then
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                ' Length prints two lines under the same label: first the scaled length in sUnits,
                ' then the yardage by the same rules as CurrentLength. An iUnits value other than
                ' 0 or 1 leaves the second line blank after its label.
                sFtLength = Math.Round(udtLayout.FLength * udtGlobal.dUnits, 2) & " " & udtGlobal.sUnits
                Select Case udtGlobal.iUnits
                    'ENGLISH
                    Case 0
                        'calculate yardage
                        sFullLength = Math.Round(udtLayout.FLength / 36, 2) & " " & udtGlobal.sYdUnits
                        'METRIC
                    Case 1
                        'calculate yardage
                        sFullLength = Math.Round(udtLayout.FLength * udtGlobal.dUnits * 0.01, 2) & " " & udtGlobal.sYdUnits
                End Select
                sText = "Layout Length: " & sFtLength
                modFunctionCalls.AddTextBP(ptLocation, sText)
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                sText = "Layout Length: " & sFullLength
                modFunctionCalls.AddTextBP(ptLocation, sText)
            End If
            If udtPrintInfo.TopSelvage = True Then
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                ' Selvages are scaled by dUnits and rounded to two places, but they are printed
                ' without a unit.
                sText = "Top Selvage: " & Math.Round(udtLayout.TopSelvage * udtGlobal.dUnits, 2)
                modFunctionCalls.AddTextBP(ptLocation, sText)
            End If
            If udtPrintInfo.BottomSelvage = True Then
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                sText = "Bottom Selvage: " & Math.Round(udtLayout.BottomSelvage * udtGlobal.dUnits, 2)
                modFunctionCalls.AddTextBP(ptLocation, sText)
            End If
            If udtPrintInfo.TotalPlaced = True Then
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                sText = "Total Pieces to Place: " & udtLayout.TotalPieceCount
                modFunctionCalls.AddTextBP(ptLocation, sText)
                ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                sText = "Total Pieces Placed: " & udtLayout.TotalPlaced
                modFunctionCalls.AddTextBP(ptLocation, sText)
            End If
            If udtPrintInfo.StyleNums = True Then
                ' Prints one line per style, numbered from 1. StylesList must hold at least
                ' StyleCount entries.
                For i As Integer = 0 To udtLayout.StyleCount - 1
                    ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                    sText = "Style " & i + 1 & ": " & udtLayout.StylesList(i)
                    modFunctionCalls.AddTextBP(ptLocation, sText)
                Next
            End If
            If udtPrintInfo.SizeRanges = True Then
                For i As Integer = 0 To udtLayout.StyleCount - 1
                    ' A size range line appears only for a style whose module is the size-range
                    ' module. Styles using other modules print nothing here.
                    If udtLayout.ModuleList(i) = enumModules.gModSizeRange Then
                        ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                        sText = "Size Ranges: " & udtLayout.SizesList(i)
                        modFunctionCalls.AddTextBP(ptLocation, sText)
                    End If
                Next
            End If
            If udtPrintInfo.Clients = True Then
                For i As Integer = 0 To udtLayout.StyleCount - 1
                    ' Client lines are printed only for styles that use the client-fit module, one
                    ' line for each client of that style.
                    If udtLayout.ModuleList(i) = enumModules.gModClientFit Then
                        For j As Integer = 0 To giClientCount(i, i) - 1
                            ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                            sText = "Client: " & gsClientList(i, j)
                            modFunctionCalls.AddTextBP(ptLocation, sText)
                        Next
                    End If
                Next
            End If
            If udtPrintInfo.Notes = True Then
                If Not udtLayout.Notes = "" Then
                    ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                    sText = "Notes: " & udtLayout.Notes
                    modFunctionCalls.AddTextBP(ptLocation, sText)
                End If
            End If
            If udtPrintInfo.CompanyInfo = True Then
                ' The company block switches to bottom-center justification, and its first line
                ' drops by TextHeight + 0.5 to leave a wider gap above it.
                ludtJustification = enumTextJustification.BottomCenter
                gActiveCAD.SetTextJustification(-1, ludtJustification)
                'load company info
                Settings.LoadCompanyInfo()
                'Name
                If Not udtCompany.Name = "" Then
                    ' LoadCompanyInfo refreshes udtCompany before its fields are read. Each line
                    ' prints only when its leading field is non-empty, and the city, phone and
                    ' email lines also carry their companion fields.
                    ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.5)
                    sText = udtCompany.Name
                    modFunctionCalls.AddTextBP(ptLocation, sText)
                End If
                'Address 1
                If Not udtCompany.Address1 = "" Then
                    ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Address1
                    modFunctionCalls.AddTextBP(ptLocation, sText)
                End If
                'Address 2
                If Not udtCompany.Address2 = "" Then
                    ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Address2
                    modFunctionCalls.AddTextBP(ptLocation, sText)
                End If
                'city/state/zip
                If Not udtCompany.City = "" Then
                    ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.City & ", " & udtCompany.State & " " & udtCompany.ZipCode
                    modFunctionCalls.AddTextBP(ptLocation, sText)
                End If
                'phone & fax
                If Not udtCompany.Phone = "" Then
                    ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Phone & " " & udtCompany.Fax
                    modFunctionCalls.AddTextBP(ptLocation, sText)
                End If
                'email & website
                If Not udtCompany.Email = "" Then
                    ptLocation.Y = ptLocation.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Email & " " & udtCompany.Website
                    modFunctionCalls.AddTextBP(ptLocation, sText)
                End If
                'logo
                If Not udtCompany.Logo = "" Then
                    'draw image
                    Dim sLogoFullPath = gsSystemPath & "\Styles\Reports\" & udtCompany.Logo
                    ' The logo file is looked up in the Styles\Reports folder under the system
                    ' path. If the file is missing, nothing is drawn, but the scale button is
                    ' still enabled.
                    gActiveCAD.SetBitmapPixelsPerInch(10)
                    If IO.File.Exists(sLogoFullPath) Then
                        Dim success As Boolean = gActiveCAD.AddBitmapEntity(sLogoFullPath)
                        If success Then
                            ' Last returns the bitmap that was just added. It is moved to layer 89
                            ' rather than the text layer 19, so the layer-19 passes in
                            ' EraseLayoutText and the grouping routines leave it alone.
                            success = gActiveCAD.Last(lHandle)
                            success = gActiveCAD.SetSelected(lHandle, True)
                            If success Then gActiveCAD.SetLayer(lHandle, 89)
                            gActiveCAD.DeSelectAll()
                            gActiveCAD.RedrawTool()
                        End If
                    End If
                    'allow user to scale logo
                    frmYardage.btnScaleUp.Enabled = True
                End If
            End If
            ' Angle, justification and layer are restored so that later text and drawing do not
            ' inherit these settings.
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextJustification(-1, enumTextJustification.BottomLeft)
            gActiveCAD.SetLayer(-1, 46)
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO PRINT LAYOUT NOTES
    Friend Sub PrintLayoutNotes(dLocation As Double)
        ' Writes one Notes line at X = -10 and Y = dLocation, with the same font, color, height,
        ' angle and justification setup as AddLayoutText. The line is written even when Notes is
        ' empty.
        Dim ptLocation As Point2d
        Dim sText As String
        Dim ludtJustification As Short = 76
        Try
            'set variables
            gActiveCAD.SetLayer(-1, 19)
            gActiveCAD.SetTextFont(-1, udtText.FontName)
            gActiveCAD.SetColor(-1, udtText.TextColor)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
            gActiveCAD.SetTextAngle(-1, udtText.TextAngle)
            'gbJustify: 0 Left  1 Right 2 Center
            Select Case udtText.Justify
                Case 0
                    ludtJustification = enumTextJustification.BottomLeft
                Case 1
                    ludtJustification = enumTextJustification.BottomRight
                Case 2
                    ludtJustification = enumTextJustification.BottomCenter
            End Select
            gActiveCAD.SetTextJustification(-1, ludtJustification)
            ptLocation.X = -10
            ptLocation.Y = dLocation
            sText = "Notes: " & udtLayout.Notes
            modFunctionCalls.AddTextBP(ptLocation, sText)
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextJustification(-1, enumTextJustification.BottomLeft)
            gActiveCAD.SetLayer(-1, 46)
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO ERASE LAYOUT TEXT
    Friend Sub EraseLayoutText()
        ' Erases every entity on layer 19, which holds the text from AddLayoutText and
        ' PrintLayoutNotes and also the StyleText block once it is grouped. It then clears the
        ' selection and the filter.
        Try
            Dim bFound As Boolean
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.GetLayerHasData(19)
            If bFound = True Then
                gActiveCAD.SetSelectionFilter(-1, 19, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)
                bFound = gActiveCAD.SelectAll()
                If bFound = True Then gActiveCAD.EraseSelected()
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO GROUP STYLE TEXT
    Friend Sub GroupStyleText()
        ' Gathers every entity on layer 19 into a block named StyleText. Layer 19 is made current
        ' first so the new reference stays on that layer, where EraseLayoutText and
        ' UnGroupStyleText look for it.
        Try
            Dim bFound As Boolean
            Dim sText As String = "StyleText"
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.GetLayerHasData(19)
            If bFound = True Then
                gActiveCAD.SetSelectionFilter(-1, 19, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)
                bFound = gActiveCAD.SelectAll()
                If bFound = True Then
                    gActiveCAD.SetLayer(-1, 19)
                    bFound = gActiveCAD.SymbolCreateAutoRefPoint(sText)
                    ' Marking the definition explodable lets UnGroupStyleText break it apart
                    ' again. This runs only when the block was created.
                    If bFound Then gActiveCAD.SetDoNotExplodeDef(sText, False)
                End If
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO UN-GROUP STYLE TEXT
    Friend Sub UnGroupStyleText()
        ' Explodes whatever layer 19 holds back into separate entities. It then purges erased
        ' entities and unloads definitions with no references left, such as StyleText once its
        ' only reference has been exploded.
        Try
            Dim bFound As Boolean
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.GetLayerHasData(19)
            If bFound = True Then
                gActiveCAD.SetSelectionFilter(-1, 19, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)
                bFound = gActiveCAD.SelectAll()
                If bFound = True Then
                    gActiveCAD.ExplodeTool()
                    gActiveCAD.PurgeErased()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                End If
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    'FUNCTION TO ERASE FOLDLINE
    Friend Sub EraseFoldline()
        ' Removes the "Foldline" labels from layer 20 so that AddSpreadText can write fresh ones.
        ' The erased entities are not purged here.
        Try
            Dim bFound As Boolean
            gActiveCAD.DeSelectAll()
            bFound = gActiveCAD.GetLayerHasData(20)
            If bFound = True Then
                gActiveCAD.SetSelectionFilter(-1, 20, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)
                bFound = gActiveCAD.SelectAll()
                If bFound = True Then gActiveCAD.EraseSelected()
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
