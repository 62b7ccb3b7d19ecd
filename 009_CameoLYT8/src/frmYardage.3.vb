' Event handlers for the yardage form's ribbon buttons, pattern tree and CAD control events. Most
' tool buttons only write a numeric command id into the shared glCurrUserTool, or glCurrZoomTool
' for zooms, and then call TrackUndo, ProcessCommands or ProcessZoomCommands, which act on that
' shared value. The control's selection event saves the current tool in glPrevUserTool, and the
' space bar puts it back, so these two handlers depend on each other. Toggle buttons flip a shared
' global flag and then set their caption or glyph from the new value. Selecting a pattern node
' previews it in gPatternsCAD and selects its placements in gActiveCAD, while double-clicking
' places a new copy; both use the shared point dpP0.
Imports System.Reflection
Imports DevExpress.XtraBars

Partial Public Class frmYardage
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Each zoom handler only stores an id in glCurrZoomTool, which ProcessZoomCommands then reads,
	''' so the assignment has to come before the call.
	''' </summary>
	Private Sub ZoomSelectedMenu_Click(sender As Object, e As EventArgs) Handles btnZoomSelected.ItemClick
		glCurrZoomTool = 2277
		ProcessZoomCommands()
	End Sub

	Private Sub btnZoomIn_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnZoomIn.ItemClick
		glCurrZoomTool = 2271
		ProcessZoomCommands()
	End Sub

	Private Sub btnZoomOut_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnZoomOut.ItemClick
		glCurrZoomTool = 2272
		ProcessZoomCommands()
	End Sub

	''' <summary>
	''' The help form is shown modeless, and BringToFront raises it even if it is already open
	''' behind other windows.
	''' </summary>
	Private Sub ContentsMenu_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
		frmHelp.Show()
		frmHelp.BringToFront()
	End Sub

	Private Sub ObjectInfoMenu(sender As System.Object, e As System.EventArgs) Handles btnOI.ItemClick
		frmObjectInfo.ShowDialog()
	End Sub

	''' <summary>
	''' Unlike most tool buttons, this id goes through ProcessCommands rather than TrackUndo.
	''' </summary>
	Private Sub btnReverseSelect_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnReverseSelect.ItemClick
		glCurrUserTool = 1066
		ProcessCommands()
	End Sub

	Private Sub CAD1_DeSelectAllEvent() Handles CAD1.DeSelectAllEvent
		sbPattern.Caption = ""
	End Sub

	''' <summary>
	''' Saves the current tool as glPrevUserTool for the space bar handler and raises gbSelectFlag,
	''' then branches on the tool id. Some ids do nothing more, 2035 and 2161 go through TrackUndo,
	''' and for any other id the first selected entity's pattern name and placement count go to the
	''' status bar, but only when its kind is 14.
	''' </summary>
	Private Sub CAD1_SelectObject() Handles CAD1.SelectObjectEvent
		Try
			Dim sSymName, sMessage As String
			Dim lIndex, lKind, lPtPlaced As Long
			'set flag to show something is selected
			glPrevUserTool = glCurrUserTool
			gbSelectFlag = True

			Select Case glCurrUserTool
				Case 1079, 1080, 1081, 2084, 2086   'no select undo for these commands
				Case 2035, 2161
					TrackUndo()
				Case Else
					sMessage = ""
					lIndex = 0
					' lIndex starts at 0, and FirstSelected fills it with the index of the first
					' selected entity; the return value goes to the shared bReturnVal.
					bReturnVal = gActiveCAD.FirstSelected(lIndex)
					lKind = gActiveCAD.GetKind(lIndex)
					If lKind = 14 Then
						sSymName = gActiveCAD.GetSymbolName(lIndex)
						lPtPlaced = CInt(gActiveCAD.GetSymbolPlacementCount(sSymName))
						' For example, a pattern named Front placed 3 times gives the caption
						' "Pattern: Front    Number Placed: 3".
						sMessage = sMessage & "Pattern: " & sSymName & "    Number Placed: " & lPtPlaced
						sbPattern.Caption = sMessage
					End If
			End Select
		Catch ex As Exception
			Dim sRoutine As String
			' GetCurrentMethod supplies this routine's own name, so GeneralError can report where
			' the exception happened.
			sRoutine = MethodInfo.GetCurrentMethod.Name
			GeneralError(sRoutine, ex)
		End Try
	End Sub

	''' <summary>
	''' The Delete key uses the same id, 2070, as btnDelete, so with a selection it runs the same
	''' TrackUndo path; with nothing selected the key does nothing.
	''' </summary>
	Private Sub CAD1_DeleteKey() Handles CAD1.DeleteKey
		If gActiveCAD.IsAnythingSelected Then
			glCurrUserTool = 2070
			If glCurrUserTool > 0 Then TrackUndo()
		End If
	End Sub

	''' <summary>
	''' Only tool 2241 also aborts an operation in progress. Every tool then has its selection,
	''' command and tool state cleared, and glCurrUserTool is reset to 0. Escape does not touch
	''' glPrevUserTool, so the space bar can still bring back the tool saved at the last selection.
	''' </summary>
	Private Sub CAD1_EscapeKey() Handles CAD1.EscapeKey
		Select Case glCurrUserTool
			Case 2241
				gActiveCAD.AbortOperation()
			Case Else
		End Select
		gActiveCAD.DeSelectAll()
		gActiveCAD.ClearCommand()
		gActiveCAD.AbortTool()
		gActiveCAD.RedrawTool()
		glCurrUserTool = 0
	End Sub

	Private Sub CAD1_DrawingModified() Handles CAD1.DrawingModified
		gbDrawingHasChanged = True
	End Sub

	''' <summary>
	''' Repeats the tool saved at the last selection. If that value is 0, TrackUndo is skipped.
	''' </summary>
	Private Sub CAD1_SpaceBar() Handles CAD1.SpaceBar
		glCurrUserTool = glPrevUserTool
		If glCurrUserTool > 0 Then TrackUndo()

	End Sub

	''' <summary>
	''' Only completion id 2139 has any effect: it is copied into glCurrUserTool and tracked for
	''' undo. Any other completion leaves glCurrUserTool as it was.
	''' </summary>
	Private Sub CAD1_ToolComplete(id As Integer) Handles CAD1.ToolComplete
		If id = 2139 Then glCurrUserTool = 2139

		Select Case glCurrUserTool
			Case 2139
				TrackUndo()
			Case Else
		End Select
	End Sub

	''' <summary>
	''' Commands started inside the control are split by id. For example, 2272 goes to the zoom path
	''' and leaves glCurrUserTool unchanged here, so a zoom does not replace the tool seen by the
	''' selection and space bar handlers. An id such as 2070 becomes the current tool and goes
	''' through TrackUndo.
	''' </summary>
	Private Sub CAD1_NewCommand(id As Integer) Handles CAD1.NewCommand
		Select Case id
			Case 2270 To 2274, 2277
				glCurrZoomTool = id
				ProcessZoomCommands()
			Case Else
				glCurrUserTool = id
				TrackUndo()
		End Select
	End Sub

	Private Sub CAD1_EnterKey() Handles CAD1.EnterKey
		gActiveCAD.ProcessEnterKey()
	End Sub

	Private Sub btnConstraints_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnConstraints.ItemClick
		frmPieceContraints.ShowDialog()
	End Sub

	''' <summary>
	''' ShowDialog blocks until the dialog closes, so layer 41 is unlocked for exactly the dialog's
	''' lifetime and locked again after the redraw.
	''' </summary>
	Private Sub btnSelectStripe_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnSelectStripe.ItemClick
		glCurrUserTool = 1082
		gActiveCAD.SetLayerLock(41, False)
		frmSelectStripe.ShowDialog()
		gActiveCAD.RedrawTool()
		gActiveCAD.SetLayerLock(41, True)
	End Sub

	''' <summary>
	''' Nothing happens unless layer 41 holds data. On Yes, the stripe is erased, its show flag is
	''' cleared, both related buttons are disabled and the layout's StripePlaid is emptied, so
	''' neither button can act on an empty layer. The redraw runs whichever answer is given.
	''' </summary>
	Private Sub btnClearStripe_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnClearStripe.ItemClick
		If gActiveCAD.GetLayerHasData(41) Then
			sMsg = "This command CANNOT be undone.  Clear the existing stripe/plaid from the layout?"
			iResponse = CustomBox(sMsg, eCustomBox.ConfirmStyleNo)
			If iResponse = eCustomBoxButton.Yes Then
				EraseStripePlaid()
				gbShowStripePlaid = False
				btnShowStripes.Enabled = False
				btnClearStripe.Enabled = False
				udtLayout.StripePlaid = ""
			End If
			gActiveCAD.RedrawTool()
		End If
	End Sub

	Private Sub btnShowStripes_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnShowStripes.ItemClick
		' The new flag value drives both the glyph and layer 41's display, which keeps the icon
		' and the layer in step.
		gbShowStripePlaid = Not gbShowStripePlaid
		Select Case gbShowStripePlaid
			Case False
				btnShowStripes.Glyph = My.Resources.LightOff
			Case True
				btnShowStripes.Glyph = My.Resources.LightOn
		End Select
		gActiveCAD.SetLayerDisplay(41, gbShowStripePlaid)
		gActiveCAD.RedrawTool()
	End Sub

	Private Sub btnTiltPlus_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnTiltPlus.ItemClick
		glCurrUserTool = 1083
		TrackUndo()
	End Sub

	Private Sub btnTiltMinus_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnTiltMinus.ItemClick
		glCurrUserTool = 1084
		TrackUndo()
	End Sub

	Private Sub CalculateMenu_Click(sender As Object, e As EventArgs) Handles btnCalculate.ItemClick
		CurrentLength()
	End Sub

	Private Sub btnOverride_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnOverride.ItemClick
		' The toggled flag goes to EnableToolbox first, and the caption is then set from that same
		' new value.
		gbOverride = Not gbOverride
		EnableToolbox(gbOverride)
		Select Case gbOverride
			Case False
				btnOverride.Caption = "Override Constraints Off"
			Case True
				btnOverride.Caption = "Override Constraints On"
		End Select
	End Sub

	Private Sub btnShowConstraints_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnShowConstraints.ItemClick
		frmShowContraints.ShowDialog()
	End Sub

	''' <summary>
	''' Does nothing while bIsLoading is True. Otherwise the node's Tag names the piece. The preview
	''' drawing is cleared, the piece is placed there at its definition base point and zoomed to
	''' fit, and every placement with that name in the layout is selected. When SelectSymbolsByName
	''' returns 0, the status bar caption is cleared.
	''' </summary>
	Private Sub tvPatterns_AfterSelect(sender As System.Object, e As TreeViewEventArgs) Handles tvPatterns.AfterSelect
		Try
			Dim lIndex As Long

			If bIsLoading = False Then
				sPieceName = CStr(tvPatterns.SelectedNode.Tag.ToString)
				gPatternsCAD.ClearDrawing()
				gPatternsCAD.RedrawTool()
				' GetSymbolDefBasePoint writes the base point into dpP0's X and Y, and that same
				' dpP0 then serves as the placement point.
				bReturnVal = gPatternsCAD.GetSymbolDefBasePoint(sPieceName, dpP0.X, dpP0.Y)
				PlacePreviewSymbolBP(sPieceName, dpP0)
				gPatternsCAD.ZoomAllTool()
				bReturnVal = gActiveCAD.DeSelectAll()
				lIndex = gActiveCAD.SelectSymbolsByName(sPieceName)
				If lIndex = 0 Then sbPattern.Caption = ""
				gActiveCAD.RedrawTool()
				gActiveCAD.SetAutoFocus(True)
			End If
		Catch ex As Exception
			Dim sRoutine As String
			sRoutine = MethodInfo.GetCurrentMethod.Name
			GeneralError(sRoutine, ex)
		End Try
	End Sub

	''' <summary>
	''' Places one copy of the piece named by the node's Tag at its definition base point. When
	''' gbRotateOnPlace is set, the last entity is taken as the new copy, made current and selected,
	''' and rotated 90 degrees about that same point. The layout is then marked unsaved, so btnBack
	''' will prompt.
	''' </summary>
	Private Sub tvPatterns_NodeMouseDoubleClick(sender As System.Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvPatterns.NodeMouseDoubleClick
		Dim lIndex As Long = 0
		Try
			sPieceName = CStr(tvPatterns.SelectedNode.Tag.ToString)
			bReturnVal = gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, 16)
			bReturnVal = gActiveCAD.GetSymbolDefBasePoint(sPieceName, dpP0.X, dpP0.Y)
			SymbolPlaceBP(sPieceName, dpP0)
			If gbRotateOnPlace = True Then
				bReturnVal = gActiveCAD.Last(lIndex)
				gActiveCAD.SetCurrentEntity(lIndex)
				bReturnVal = gActiveCAD.SetSelected(lIndex, True)
				RotateSelectedBP(dpP0, DEG2RAD(90))
			End If
			gbLayoutSaved = False
			gActiveCAD.ZoomAllTool()
		Catch ex As Exception
			Dim sRoutine As String
			sRoutine = MethodInfo.GetCurrentMethod.Name
			GeneralError(sRoutine, ex)
		End Try
	End Sub

	Private Sub btnMirror_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnMirror.ItemClick
		glCurrUserTool = 2133
		TrackUndo()
	End Sub

	Private Sub chkRotate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRotate.CheckedChanged
		' The double-click handler reads this flag to decide whether to rotate a newly placed
		' piece.
		gbRotateOnPlace = chkRotate.Checked
	End Sub

	Private Sub btnChange_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnChange.ItemClick
		frmChangeSetup.ShowDialog()
	End Sub

	Private Sub lblCmd_ItemClick(sender As System.Object, e As System.EventArgs) Handles lblCmd.ItemClick
		Dim lIndex, Layer As Long
		lIndex = -1
		gActiveCAD.FirstSelected(lIndex)
		Layer = gActiveCAD.GetLayer(lIndex)
	End Sub

	''' <summary>
	''' Offers to save when gbLayoutSaved is False, then saves the settings, deletes temp files and
	''' disposes this form. It then opens the screen chosen by giWelcomeFlag under frmMain; any
	''' value other than OpenDrawing or NewDrawing opens no form.
	''' </summary>
	Private Sub btnBack_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnBack.ItemClick
		If Not gbLayoutSaved Then
			sMsg = My.Resources.str1001
			iResponse = CustomBox(sMsg, eCustomBox.ConfirmStyleNo)
			If iResponse = eCustomBoxButton.Yes Then SaveLayout()
		End If
		Settings.UpdateLayoutSettings()
		KillTempFiles()
		MyBase.Dispose()
		Select Case giWelcomeFlag
			Case eLayoutSelect.OpenDrawing
				frmLayoutEdit.MdiParent = frmMain
				frmLayoutEdit.Show()
			Case eLayoutSelect.NewDrawing
				frmLayoutSetup.MdiParent = frmMain
				frmLayoutSetup.Show()
		End Select
	End Sub

	''' <summary>
	''' Each arrow moves the selection by one MoveIncrement divided by udtGlobal.dUnits, as an
	''' offset from the origin. For example, MoveIncrement 0.5 with dUnits 2 moves the selection
	''' 0.25 to the left. dpP0 is reset to the origin first because other handlers leave a base
	''' point in it.
	''' </summary>
	Private Sub btnLeft_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnLeft.ItemClick
		Dim dPoint2 As Point2d
		dpP0.X = 0.0
		dpP0.Y = 0.0
		dPoint2.X = -(udtConstraint.MoveIncrement / udtGlobal.dUnits)
		dPoint2.Y = 0.0
		If gActiveCAD.IsAnythingSelected Then MoveSelectedBP(dpP0, dPoint2)
	End Sub

	Private Sub btnRight_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnRight.ItemClick
		Dim dPoint2 As Point2d
		dpP0.X = 0.0
		dpP0.Y = 0.0
		dPoint2.X = (udtConstraint.MoveIncrement / udtGlobal.dUnits)
		dPoint2.Y = 0.0
		If gActiveCAD.IsAnythingSelected Then MoveSelectedBP(dpP0, dPoint2)
	End Sub

	Private Sub btnUp_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnUp.ItemClick
		Dim dPoint2 As Point2d
		dpP0.X = 0.0
		dpP0.Y = 0.0
		dPoint2.X = 0.0
		dPoint2.Y = (udtConstraint.MoveIncrement / udtGlobal.dUnits)
		If gActiveCAD.IsAnythingSelected Then MoveSelectedBP(dpP0, dPoint2)
	End Sub

	Private Sub btnDown_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnDown.ItemClick
		Dim dPoint2 As Point2d
		dpP0.X = 0.0
		dpP0.Y = 0.0
		dPoint2.X = 0.0
		dPoint2.Y = -(udtConstraint.MoveIncrement / udtGlobal.dUnits)
		If gActiveCAD.IsAnythingSelected Then MoveSelectedBP(dpP0, dPoint2)
	End Sub

	''' <summary>
	''' Outside retail mode only an alert is shown. Otherwise tool 2080 goes through TrackUndo and
	''' is then reset to 0 so it does not stay the current tool. The layout is marked saved, so
	''' btnBack will not prompt.
	''' </summary>
	Private Sub btnSaveAs_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnSaveAs.ItemClick
		If Not gbRetailMode Then
			sMsg = "This program is running in evaluation mode.  This feature has been disabled."
			CustomBox(sMsg, eCustomBox.AlertStyle)
		Else
			glCurrUserTool = 2080
			TrackUndo()
			glCurrUserTool = 0
			gbLayoutSaved = True
		End If
	End Sub

	Private Sub btnPrint_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnPrint.ItemClick
		PrintCurrentDrawing()
	End Sub

	Private Sub btnPrintMarks_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnPrintMarks.ItemClick
		' The caption is set from the flag after it is toggled, so it always shows the new state.
		udtPrint.PrintMarks = Not udtPrint.PrintMarks
		Select Case udtPrint.PrintMarks
			Case False
				btnPrintMarks.Caption = "Print Registration Marks - OFF"
			Case True
				btnPrintMarks.Caption = "Print Registration Marks - ON"
		End Select
	End Sub

	Private Sub btnLayoutText_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnLayoutText.ItemClick
		frmPrintSettings.ShowDialog()
	End Sub

	Private Sub btnGroup_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnGroup.ItemClick
		GroupStyleText()
	End Sub

	Private Sub btnUngroup_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnUngroup.ItemClick
		UnGroupStyleText()
	End Sub

	Private Sub btnDelete_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnDelete.ItemClick
		glCurrUserTool = 2070
		TrackUndo()
	End Sub

	Private Sub btnShowGuides_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnShowGuides.ItemClick
		Dim bTurnedOn As Boolean
		' The direction of the toggle comes from the layer's actual display state, not a stored
		' flag.
		bTurnedOn = gActiveCAD.GetLayerDisplay(22)
		Select Case bTurnedOn
			Case True
				gActiveCAD.SetLayerDisplay(22, False)
				btnShowGuides.Caption = "Show Marker Guides"
				btnShowGuides.Glyph = My.Resources.LightOn
			Case False
				gActiveCAD.SetLayerDisplay(22, True)
				btnShowGuides.Caption = "Hide Marker Guides"
				btnShowGuides.Glyph = My.Resources.LightOff
		End Select
		gActiveCAD.RedrawTool()
	End Sub

	''' <summary>
	''' With a selection, the whole selected set is walked with FirstSelected and NextSelected, and
	''' entities on other layers are only collected during the walk. They are deselected afterwards,
	''' so NextSelected runs over a selection that does not change. With no selection, the command
	''' bar asks the user to pick a guideline instead.
	''' </summary>
	Private Sub btnDeleteGuides_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnDeleteGuides.ItemClick
		If gActiveCAD.IsAnythingSelected Then
			Dim bRtnVal As Boolean
			Dim lIndex As Long = -1
			Dim lLayer As Long
			Dim lOthers As New System.Collections.Generic.List(Of Long)
			bRtnVal = gActiveCAD.FirstSelected(lIndex)
			' Every selected entity is visited, and only those on guide layer 22 are erased.
			While bRtnVal
				lLayer = gActiveCAD.GetLayer(lIndex)
				If lLayer <> 22 Then lOthers.Add(lIndex)
				bRtnVal = gActiveCAD.NextSelected(lIndex)
			End While
			For Each lOther As Long In lOthers
				gActiveCAD.SetSelected(lOther, False)
			Next
			' If no selected entity was on layer 22, nothing is left selected by this point and
			' EraseSelected is skipped.
			If gActiveCAD.IsAnythingSelected Then gActiveCAD.EraseSelected()
			gActiveCAD.RedrawTool()
		Else
			lblCmd.Caption = "CLICK to select the guideline to delete."
		End If
	End Sub

	Private Sub btnGuides_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnGuides.ItemClick
		frmLayoutGuides.ShowDialog()
	End Sub

	''' <summary>
	''' Acts only on the first selected entity, and only when its kind is 14. A new symbol is
	''' created from the selection, named after that entity with "_Married" added, so Sleeve becomes
	''' Sleeve_Married. The last entity is taken as the new insert and moved to the original's layer
	''' before everything is deselected. The local bReturnVal hides the shared field inside this
	''' method.
	''' </summary>
	Private Sub btnMarry_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnMarry.ItemClick
		Dim bReturnVal As Boolean
		Dim lIndex As Long = 0
		Dim lKind, lLayer As Long

		Try
			If gActiveCAD.IsAnythingSelected Then
				bReturnVal = gActiveCAD.FirstSelected(lIndex)
				lKind = gActiveCAD.GetKind(lIndex)
				lLayer = gActiveCAD.GetLayer(lIndex)
				If lKind = 14 Then
					Dim sSymName As String
					sSymName = gActiveCAD.GetSymbolName(lIndex)
					sSymName = sSymName & "_Married"
					bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(sSymName)
					gActiveCAD.SetDoNotExplodeDef(sSymName, False)
					bReturnVal = gActiveCAD.Last(lIndex)
					bReturnVal = gActiveCAD.SetSelected(lIndex, True)
					gActiveCAD.SetLayer(lIndex, lLayer)
					bReturnVal = gActiveCAD.DeSelectAll()
					gActiveCAD.RedrawTool()
				End If
			End If
		Catch ex As Exception
			Dim sRoutine As String
			sRoutine = MethodInfo.GetCurrentMethod.Name
			GeneralError(sRoutine, ex)
		End Try

	End Sub

	Private Sub btnUnmarry_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnUnmarry.ItemClick
		' ExplodeTool runs only when CheckForSelected returns True.
		If CheckForSelected() Then
			gActiveCAD.ExplodeTool()
		End If
	End Sub

	Private Sub btnSelectMultiple_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles btnSelect.CheckedChanged
		' While btnSelect is checked, new picks are added to the existing selection instead of
		' replacing it.
		Dim bAddToSel As Boolean = btnSelect.Checked
		gActiveCAD.SetAddToSelection(bAddToSel)
	End Sub

	Private Sub btnPan_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles btnPan.ItemClick
		glCurrUserTool = 2005
		TrackUndo()
	End Sub

	Private Sub btnExplode_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles btnExplode.ItemClick
		ExplodeGradedNest()
	End Sub

End Class
