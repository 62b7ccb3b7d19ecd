' Dispatches toolbar commands to the CAD control and drives the multi-click Align tool.
' ProcessCommands reads glCurrUserTool, clears any running CAD command and saves the tool as
' glPrevUserTool. It then either starts an interactive tool and shows its prompt in
' frmFullScreen.lblCmd, or acts at once and resets glCurrUserTool to 0. Align is finished in
' CADMouseDown, which collects its points through the shared glClickCount, so ProcessCommands must
' zero that counter before the first click. The flip routines mirror the selection about a line
' through the centre of its zoomed extents, and errors go to GeneralError with the method name.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports CADEngineCameo.NET.Services
Imports CADEngineCameo.NET.Services.FastFunctions
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Module modCADCommands
	Private sMsg As String
	''' <summary>
	''' Shared by ProcessCommands and CADMouseDown; for Align it counts clicks from 0 to 4 and
	''' selects which point the next click fills.
	''' </summary>
	Friend glClickCount As Integer
	
	Friend Sub ProcessCommands()
		Try
			' Any running command is cleared first, so the new tool never starts inside an
			' unfinished one.
			CADAll.ClearCommand()
			glPrevUserTool = glCurrUserTool
			
			Select Case glCurrUserTool
				Case SLCAD.eBPCommandID.ALIGN
					' Align starts only with a selection, because its first two clicks pick points
					' on the selected objects; otherwise nothing happens and no prompt is shown.
					If CADAll.IsAnythingSelected Then
						glClickCount = 0
						gActiveCAD.UserTool(4)
						glToolID = gActiveCAD.GetCurrentToolId
						sMsg = "Align (AL): CLICK or SNAP to the first point on the selected object(s)."
						frmFullScreen.lblCmd.Text = sMsg
					End If
				Case SLCAD.eBPCommandID.OPEN
					frmOpen.ShowDialog()
				Case SLCAD.eBPCommandID.SELECT_ALL
					CADAll.SelectAll()
					CADAll.RedrawTool()
					' Commands that finish at once reset the current tool to 0, so later
					' mouse-down events are not treated as part of a tool.
					glCurrUserTool = 0
				Case SLCAD.eBPCommandID.ARC
					sMsg = "Draw Arc: " & "CLICK or SNAP to set the first point.  " & "CLICK or SNAP to set the second point.  CLICK or SNAP to set the third point."
					frmFullScreen.lblCmd.Text = sMsg
					CADAll.ArcTool()
				Case SLCAD.eBPCommandID.DELETE
					CADAll.EraseTool()
					CADAll.RedrawTool()
					glCurrUserTool = 0
				Case SLCAD.eBPCommandID.LINE
					sMsg = "Draw Line: " & "CLICK or SNAP to set the first point.  " & "CLICK, SNAP, or ENTER a distance to set the second point."
					frmFullScreen.lblCmd.Text = sMsg
					CADAll.LineTool()
				Case SLCAD.eBPCommandID.TRIM
					sMsg = "Intersect: " & "CLICK on the object to lengthen or shorten.  " & "CLICK on the object to which to lengthen or shorten."
					frmFullScreen.lblCmd.Text = sMsg
					CADAll.TrimTool()
				Case SLCAD.eBPCommandID.FLIP_HORIZONTAL
					frmFullScreen.lblCmd.Text = vbNullString
					If CADAll.IsAnythingSelected Then
						FlipHorizontal()
					End If
				Case SLCAD.eBPCommandID.FLIP_VERTICAL
					frmFullScreen.lblCmd.Text = vbNullString
					If CADAll.IsAnythingSelected Then
						FlipVertical()
					End If
				Case SLCAD.eBPCommandID.MOVE_POINT
					sMsg = "Move Point: SNAP to the point to move.  " & "CLICK or SNAP to move the selected point."
					frmFullScreen.lblCmd.Text = sMsg
					' The selection is cleared before the move-point tool starts, so the tool
					' begins with nothing selected.
					CADAll.DeSelectAll()
					CADAll.MovePointTool()
				Case SLCAD.eBPCommandID.MEASURE
					If Not CADAll.IsAnythingSelected Then
						sMsg = "Measure: Please select objects to measure. Hold the Shift key down to select multiple objects or press the Select button on the left toolbar."
						frmFullScreen.lblCmd.Text = sMsg
					Else
						GetSelectedLengths()
					End If
				Case SLCAD.eBPCommandID.MEASURE_ANGLE
					CADAll.DeSelectAll()
					CADAll.MeasureAngleTool()
					glToolID = CADAll.GetCurrentToolId()
					frmFullScreen.lblCmd.Text = "Measure Angle: " & "SNAP to vertex or dart point.  SNAP to first end point.  SNAP to second end point."
				Case SLCAD.eBPCommandID.TEXT
					glClickCount = 0
					gActiveCAD.UserTool(1)
					glToolID = gActiveCAD.GetCurrentToolId
					frmFullScreen.lblCmd.Text = "Click to place location for text"
				Case SLCAD.eBPCommandID.MEASURE_DISTANCE
					glEHandle0 = 0
					gActiveCAD.MeasureDistanceTool()
					glToolID = gActiveCAD.GetCurrentToolId
				Case SLCAD.eBPCommandID.SNAP_POINT
					CADAll.SnapObjectTool()
				Case SLCAD.eBPCommandID.SNAP_MIDPOINT
					CADAll.SnapMidPointTool()
				Case SLCAD.eBPCommandID.REDRAW
					CADAll.RedrawTool()
				Case SLCAD.eBPCommandID.GROUP
					GroupPatterns()
				Case SLCAD.eBPCommandID.EXPLODE
					CADAll.ExplodeTool()
					CADAll.UnloadUnusedSymbolDefinitions()
					glCurrUserTool = 0
				Case SLCAD.eBPCommandID.CONSTRUCTION_POINTS
					' The current construction-point state is read and then inverted, and handle
					' points are switched to the same new value so the two always toggle together.
					gbConstPoints = CADAll.GetConstructionPoint()
					If gbConstPoints = False Then
						CADAll.SetConstructionPoint(True)
						CADAll.SetHandlePoint(True)
					Else
						CADAll.SetConstructionPoint(False)
						CADAll.SetHandlePoint(False)
					End If
					CADAll.RedrawTool()
					glCurrUserTool = 0
				Case SLCAD.eBPCommandID.ZOOM_ALL
					CADAll.ZoomAllTool()
				Case SLCAD.eBPCommandID.ZOOM_IN
					CADAll.ZoomInTool()
				Case SLCAD.eBPCommandID.ZOOM_OUT
					CADAll.ZoomOutTool()
				Case SLCAD.eBPCommandID.ZOOM_WINDOW
					CADAll.ZoomWindowTool()
			End Select
			' Every branch, including an unmatched command, ends with a redraw and returns focus
			' to the CAD control.
			CADAll.RedrawTool()
			gActiveCAD.Focus()
			
		Catch ex As Exception
			Dim source As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(source, ex)
		End Try
	End Sub
	Friend Sub FlipVertical()
		' ********************************************************************************************
		'   Description:  Flip the selected object(s) about the y axis.
		'
		'   Notes:      Flipping the selected object(s) about the Y axis can be accomplished by mirroring
		'               about a vertical line going through the center of the objects.  This is done in
		'               the MirrorSelected() function.
		' *********************************************************************************************
		Try
			' The control is hidden while the view is zoomed to the selection, because the corners
			' read back from the zoomed view are taken as the selection's bounds.
			CADAll.Visible = False
			
			Dim currentBPX As Point2d
			Dim currentBPY As Point2d
			CADAll.ZoomSelectedTool()
			GetCurrentZoomBP(currentBPX, currentBPY)
			
			Dim centerPoint As Point2d
			' The centre is the midpoint of the two corners; for example, corners (0,0) and (10,4)
			' give a centre of (5,2).
			centerPoint.X = currentBPX.X + (currentBPY.X - currentBPX.X) / 2
			centerPoint.Y = currentBPX.Y + (currentBPY.Y - currentBPX.Y) / 2
			
			Dim mirrorPoint2 As Point2d
			mirrorPoint2.X = centerPoint.X
			' A second point one unit straight above the centre defines a vertical mirror line, x
			' = 5 in the example, which reverses the objects left to right.
			mirrorPoint2.Y = centerPoint.Y + 1
			CADAll.MirrorSelected(centerPoint.X, centerPoint.Y, mirrorPoint2.X, mirrorPoint2.Y, False)
			
			CADAll.Visible = True
			' After mirroring, the control is shown again and zoomed to all objects, replacing the
			' temporary zoom to the selection.
			CADAll.ZoomAllTool()
		Catch ex As Exception
			Dim source As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(source, ex)
		End Try
	End Sub
	Friend Sub FlipHorizontal()
		' ********************************************************************************************
		'   Description:  Flip the selected object(s) about the x axis.
		'
		'   Notes:      Flipping the selected object(s) about the x axis can be accomplished by mirroring
		'               about a horizontal line going through the center of the objects.  This is done in
		'               the MirrorSelected() function.
		' *********************************************************************************************
		Try
			CADAll.Visible = False
			Dim currentBPX As Point2d
			Dim currentBPY As Point2d
			CADAll.ZoomSelectedTool()
			GetCurrentZoomBP(currentBPX, currentBPY)
			
			Dim centerPoint As Point2d
			' Same midpoint as in FlipVertical; corners (0,0) and (10,4) again give (5,2).
			centerPoint.X = currentBPX.X + (currentBPY.X - currentBPX.X) / 2
			centerPoint.Y = currentBPX.Y + (currentBPY.Y - currentBPX.Y) / 2
			
			Dim mirrorPoint2 As Point2d
			' A second point one unit to the right defines a horizontal mirror line, y = 2 in the
			' example, which reverses the objects top to bottom.
			mirrorPoint2.X = centerPoint.X + 1
			mirrorPoint2.Y = centerPoint.Y
			CADAll.MirrorSelected(centerPoint.X, centerPoint.Y, mirrorPoint2.X, mirrorPoint2.Y, False)
			
			CADAll.Visible = True
			CADAll.ZoomAllTool()
		Catch ex As Exception
			Dim source As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(source, ex)
		End Try
	End Sub
	Friend Sub GroupPatterns()
		Dim symbolName As String
		Dim bExists As Boolean
		' A unique symbol name is requested even when nothing is selected, in which case it goes
		' unused.
		symbolName = CADAll.GetNewUniqueSymbolName()
		If CADAll.IsAnythingSelected Then
			bExists = CADAll.SymbolCreateAutoRefPoint(symbolName)
			' If there are not at least two entities,
			' somehow nothing was created and bExists = 0.
			If bExists = False Then
				Dim msg As String
				msg = "Objects were not grouped.  Please try again."
				CustomBox(msg, 1)
				glCurrUserTool = 0
			Else
				CADAll.RedrawTool()
			End If
		End If
		' Whether grouping succeeded, failed or never ran, the selection is cleared, the command
		' aborted and the tool reset, so the UI always returns to idle.
		CADAll.DeSelectAll()
		CADAll.ClearCommand()
		CADAll.AbortTool()
		glCurrUserTool = 0
	End Sub
	
	Friend Sub CADMouseDown(ByVal X As Double, ByVal Y As Double)
		Dim pt As System.Drawing.Point
		pt.X = 4
		pt.Y = 4
		
		' Only Align is handled here. Clicks fill gdpP0 and gdpP1 on the selected objects, then
		' gdpP2 and gdpP3 on the target, and the prompt advances with each click.
		Select Case glCurrUserTool
			Case SLCAD.eBPCommandID.ALIGN
				If glClickCount = 0 Then
					gdpP0.X = X
					gdpP0.Y = Y
					glClickCount = 1
					frmFullScreen.lblCmd.Text = "Align (AL): Click or snap to the second point on the selected object(s)."
				ElseIf glClickCount = 1 Then
					gdpP1.X = X
					gdpP1.Y = Y
					glClickCount = 2
					frmFullScreen.lblCmd.Text = "Align  (AL): Click or snap to the first point on the target object."
				ElseIf glClickCount = 2 Then
					gdpP2.X = X
					gdpP2.Y = Y
					glClickCount = 3
					frmFullScreen.lblCmd.Text = "Align  (AL): Click or snap to the second point on the target object."
				ElseIf glClickCount = 3 Then
					gdpP3.X = X
					gdpP3.Y = Y
					glClickCount = 4
					' The fourth click completes both point pairs, so the selection is aligned
					' from the first pair to the second, then the view is zoomed and redrawn.
					AlignSelectedBP(gdpP0, gdpP1, gdpP2, gdpP3)
					gActiveCAD.ZoomAllTool()
					gActiveCAD.RedrawTool()
				ElseIf glClickCount = 4 Then
					' A further click after alignment resets the counter and tool id, so the next
					' Align starts over from its first point.
					glClickCount = 0
					glToolID = 0
				End If
		End Select
	End Sub

End Module
