' Drives the alteration screen, which loads the base style file into the CAD control and applies
' alterations for each client in turn. Load fills the control and status bar and sets the client
' counter to zero. Grade (btnGrade → StartGrade) alters the drawing for the current client. Save
' writes that client's pattern and a PNG. Next reloads the unaltered base file and advances the
' counter. Reset returns to the first client. The global flags gbGrade, gbSave and gbLabels are
' shared by these handlers and gate what each button may do, so Grade must run before Save has any
' effect. The Measurements tab reads the shared udtMeas structure twice: once for the client chart
' and once for the base-size chart.
Imports CADEngine.NET
Imports CADEngine.NET.cmdTool
Imports DevExpress.XtraBars
Imports DevExpress.XtraTab

Partial Public Class frmAlter
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmAlter_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Set for the whole load and cleared in the Finally block, so it is reset even when an
            ' exception is sent to GeneralError.
            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Every other handler works through gActiveCAD rather than CAD1, so this assignment
            ' must come before any CAD call below.
            gActiveCAD = CAD1

            LoadAlterControlArrays()
            ' Runs after gActiveCAD is assigned, because FillHeightCombo also passes the starting
            ' text height to the CAD control.
            FillHeightCombo()

            ' In release mode the line, object-info and explode buttons are hidden, and later in
            ' this method lblMeasure is left hidden.
            If gbReleaseMode = True Then
                btnLine.Visibility = BarItemVisibility.Never
                btnOI.Visibility = BarItemVisibility.Never
                btnGX.Visibility = BarItemVisibility.Never
            End If

            udtStyle.StyleType = enumStyleTypes.styAlter
            ' A StyleType of styAlter and a PatternType of ptChange are set before
            ' GetPatternFilePath, so the folder it picks matches them; Reset and Next repeat this
            ' same pair before reloading.
            udtGlobal.PatternType = enumPatternTypes.ptChange
            btnShowTags.Caption = "Hide Tags"

            GetPatternFilePath()

            ' The file loaded is the unaltered style, with no client suffix. Save later adds "_"
            ' and the client name, so the base file is not written over by this form.
            sFileName = gsFilePath & udtStyle.StyleNum & gsFileExt

            gActiveCAD.SetConstructionPoint(False)
            gActiveCAD.ShowScrollBars(False)
            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.InterceptCommand(True)
            gActiveCAD.ClearDrawing()
            gActiveCAD.RedrawTool()
            gActiveCAD.LoadLAS(sFileName)
            ' Preview mode follows gbReleaseMode: it is on in release mode, and Grade turns it off
            ' again.
            gActiveCAD.SetPreviewMode(gbReleaseMode)

            sbStyleNum.Caption = "Style Number: " & udtStyle.StyleNum
            sbBaseSize.Caption = "Base Size: " & gsBaseSizeName
            sbClientName.Caption = "Client: " & gsClientNames(0)

            ' giClientCounter indexes gsClientNames and starts at the first client. btnNext moves
            ' it forward and Reset sets it back to zero.
            giClientCounter = 0

            GetAlterMeasures()

            ' With one client there is nowhere to advance, so Next starts disabled. With more
            ' clients it stays enabled until StartGrade finds the counter on the last client.
            If giClientCount = 1 Then btnNext.Enabled = False

            ' Initial gate state: Grade is allowed, while Labels and Save wait until a grade has
            ' been run.
            gbGrade = True
            gbLabels = False
            gbSave = False

            If gbReleaseMode = False Then lblMeasure.Visibility = BarItemVisibility.Always
            gActiveCAD.DelayZoomAllTool(10)

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            bIsLoading = False
        End Try

    End Sub

    Private Sub CAD1_Resize(sender As Object, e As EventArgs) Handles CAD1.Resize
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Fit the pattern to the resized window.
        '-----------------------------------------------------------------------------------------------------

        If frmMain.WindowState <> FormWindowState.Minimized Then
            ' ZoomAllTool runs only while the main form is not minimized.
            CAD1.ZoomAllTool()
        End If

    End Sub

    Private Sub btnGrade_ItemClick(sender As Object, e As EventArgs) Handles btnGrade.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Call the Grade subroutine.  This button press is ignored if btnGrade is disabled.
        '-----------------------------------------------------------------------------------------------------

        If gbGrade = False Then Exit Sub

        ' Guarded by gbGrade, so a second Grade is ignored until Next or Reset sets the flag back
        ' to True.
        giPieceCounter = 0
        btnGrade.Enabled = False
        btnLabels.Enabled = False
        ' Save is enabled here before StartGrade runs. In batch mode StartGrade disables Save,
        ' Next and Show Tags again.
        btnSave.Enabled = True
        btnShowTags.Enabled = True
        btnReset.Enabled = True
        gActiveCAD.ClearUndoBuffer()

        ' StartGrade also clears the undo buffer and resets giPieceCounter, so those two steps
        ' happen twice on this path.
        StartGrade()

        ' The flags are set after StartGrade whatever its outcome. Grading stays locked, and
        ' Labels and Save are opened, including in batch mode where StartGrade has already marked
        ' the pattern as saved.
        gbGrade = False
        gbLabels = True
        gbSave = True

        gActiveCAD.SetPreviewMode(False)

    End Sub

    Private Sub btnBack_ItemClick(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Hide the current form and show the Alter form.
        '-----------------------------------------------------------------------------------------------------

        Me.Dispose()
        ' The form is disposed first, and then the setup form is shown as a child of frmMain.
        frmAlterSetup.MdiParent = frmMain
        frmAlterSetup.Show()

    End Sub

    Private Sub btnZoomAll_ItemClick(sender As Object, e As EventArgs) Handles btnZoomAll.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Zoom All using the Zoom All button.
        '-----------------------------------------------------------------------------------------------------

        gActiveCAD.ZoomAllTool()
        gActiveCAD.RedrawTool()

    End Sub

    Private Sub btnZoomWindow_ItemClick(sender As Object, e As EventArgs) Handles btnZoomWin.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Zoom to a selected window.
        '-----------------------------------------------------------------------------------------------------

        gActiveCAD.ZoomWindowTool()
        gActiveCAD.RedrawTool()

    End Sub

    Private Sub btnConstPts_ItemClick(sender As Object, e As EventArgs) Handles btnConstPts.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Show and hide handle and construction points.
        '-----------------------------------------------------------------------------------------------------

        bConstPoints = gActiveCAD.GetConstructionPoint()

        ' Only the construction-point state is read. The handle-point state is then forced to
        ' match it, so both kinds of point are always shown or hidden together.
        If bConstPoints = False Then
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.SetHandlePoint(True)
        Else
            gActiveCAD.SetConstructionPoint(False)
            gActiveCAD.SetHandlePoint(False)
        End If

        gActiveCAD.RedrawTool()

    End Sub

    Private Sub btnMovePt_ItemClick(sender As Object, e As EventArgs) Handles btnMovePt.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Call the MovePointTool routine.
        '-----------------------------------------------------------------------------------------------------

        gActiveCAD.MovePointTool()
        gActiveCAD.RedrawTool()

    End Sub

    Private Sub btnFlipNotch_ItemClick(sender As Object, e As EventArgs) Handles btnFlipNotch.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Flip selected notches 180 degrees to change the notching direction.
        '-----------------------------------------------------------------------------------------------------

        Dim lHandle, lKind As Long
        Dim sAngle As Double
        Dim bReturnVal As Boolean

        ' Starts the handle at -1 before asking the CAD control for the first object and then the
        ' first selected object, which comes back in lHandle.
        lHandle = -1
        gActiveCAD.First(lHandle)
        bReturnVal = gActiveCAD.FirstSelected(lHandle)

        ' Walks every selected object through FirstSelected/NextSelected until NextSelected
        ' returns False. If nothing is selected the loop body never runs.
        While bReturnVal = True
            '-------------------------------------------------------------------------------------------------
            'Get the object kind.  If it is a notch change the angle by 180 degrees.
            'Alter the angle of each notch to change notching direction.
            '-------------------------------------------------------------------------------------------------

            lKind = gActiveCAD.GetKind(lHandle)

            ' Only symbol objects are rotated; any other selected kind is passed over without
            ' change.
            If (lKind = ConstantsKind.AiKND_SYMBOL) Then
                '-------------------------------------------------------------------------------------------------
                'Get the symbol angle.
                '-------------------------------------------------------------------------------------------------
                sAngle = gActiveCAD.GetSymAngle(lHandle)

                '-------------------------------------------------------------------------------------------------
                'Change the angle by 180 degrees.
                '-------------------------------------------------------------------------------------------------
                sAngle += DEG2RAD(180)

                '-------------------------------------------------------------------------------------------------
                'Set the new angle.
                '-------------------------------------------------------------------------------------------------
                gActiveCAD.SetSymAngle(lHandle, sAngle)

            End If

            bReturnVal = gActiveCAD.NextSelected(lHandle)
        End While

        gActiveCAD.RedrawTool()

    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Save the current pattern.  Then disable this button.
        '-----------------------------------------------------------------------------------------------------

        Dim sReportsFilePath As String = ""
        Dim sReportsFileName As String = ""
        Dim lXPixelsPerInch As Long = 0
        Dim lYPixelsPerInch As Long = 0

        Try

            ' Saving needs both retail mode and the MTF module flag. If either is False the
            ' message is shown and nothing is written.
            If gbRetailMode = False Or udtModules.MTF = False Then
                sMsg = "This program is running in evaluation mode.  Saving patterns has been disabled."
                CustomBox(sMsg, CustomBoxStyle.OK)
                Exit Sub
            End If

            ' gbSave is True only between a Grade and a Save, so a second click after saving skips
            ' to the zoom at the end.
            If gbSave Then

                ' AlterDone runs first, and then PatternType is switched to ptShow, so
                ' GetPatternFilePath returns the folder for finished patterns rather than the one
                ' the base file came from.
                AlterDone()

                udtGlobal.PatternType = enumPatternTypes.ptShow

                'Get the location to save the pattern and chart to the correct directory.
                GetPatternFilePath()
                ' The file name is the style number, then "_", then the current client's name. For
                ' example, style 1200 and client Smith give "1200_Smith" plus gsFileExt in
                ' gsFilePath.
                gsSaveFile = gsFilePath & udtStyle.StyleNum & "_" & gsClientNames(giClientCounter) & gsFileExt
                ' A successful save stops the Done button from asking about unsaved patterns.
                bSavePatternFlag = CAD1.SaveLAS(gsSaveFile)

                ' The PNG goes to the MTF reports folder under the same style_client name, so each
                ' client gets a matching drawing file.
                GetReportsFilePath("MTF", sReportsFilePath, sReportsFileName)
                sFileName = sReportsFileName & udtStyle.StyleNum & "_" & gsClientNames(giClientCounter) & ".png"
                ' Pixel densities of 0 are passed as declared above.
                gActiveCAD.SaveBitmap(sFileName, lXPixelsPerInch, lYPixelsPerInch)

                ' Grading and saving are both closed after a save. Only Next or Reset opens
                ' grading again.
                gbGrade = False
                gbSave = False

                btnGrade.Enabled = False
                btnSave.Enabled = False

            End If

            ' Runs whether or not anything was saved.
            gActiveCAD.ZoomAllTool()

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Show the help form.
        '-----------------------------------------------------------------------------------------------------

        frmHelp.Show()

    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Dispose of this form and show the Welcome form.  Makes sure the pattern is saved if
        '               a counter operation has been used.
        '-----------------------------------------------------------------------------------------------------

        giPieceCounter = 0

        ' The prompt appears only in retail mode when no successful save has set bSavePatternFlag.
        ' Answering No leaves this form open with nothing changed.
        If bSavePatternFlag = False And gbRetailMode = True Then
            sMsg = "Exit Alter Patterns without saving patterns?"
            iResponse = CustomBox(sMsg, CustomBoxStyle.YesNo)
            Select Case iResponse
                Case CustomBoxResults.No
                Case CustomBoxResults.Yes
                    ' The Yes branch and the Else branch reset the same eight global flags before
                    ' disposing the form and showing the Welcome form through ShowForm.
                    gbAttach = False
                    gbChange = False
                    gbNext = False
                    gbSave = False
                    gbGrade = False
                    gbLabels = False
                    gbSkip = False
                    gbUseLineTypes = False
                    Me.Dispose()
                    ' gsFormFlag must be set before ShowForm, which picks the form to show from
                    ' it.
                    gsFormFlag = "frmWelcome"
                    ShowForm()
            End Select
        Else
            gbAttach = False
            gbChange = False
            gbNext = False
            gbSave = False
            gbGrade = False
            gbLabels = False
            gbSkip = False
            gbUseLineTypes = False
            Me.Dispose()
            gsFormFlag = "frmWelcome"
            ShowForm()
        End If

    End Sub

    Private Sub btnCancel_ItemClick(sender As Object, e As EventArgs) Handles btnCacel.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Dispose of this form and show the Welcome form.  Do not check whether or not there
        '               is a pattern to be saved.
        '-----------------------------------------------------------------------------------------------------

        gbSave = False
        gbGrade = False
        gbLabels = False
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()

    End Sub

    Private Sub CAD1_DeleteKey() Handles CAD1.DeleteKey
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Erase the selected object(s).  The user is warned and told that the operation
        '               cannot be undone.
        '-----------------------------------------------------------------------------------------------------

        sMsg = "Erase selected objects?  This command CANNOT be undone."
        ' Cannot be undone because EraseTool is followed at once by PurgeErased. Choosing No
        ' leaves the selection in the drawing.
        iResponse = CustomBox(sMsg, CustomBoxStyle.YesNo)

        If iResponse = CustomBoxResults.Yes Then
            gActiveCAD.EraseTool()
            gActiveCAD.PurgeErased()
            gActiveCAD.RedrawTool()
        End If

    End Sub

    Private Sub CAD1_EscapeKey() Handles CAD1.EscapeKey
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Clear the command and redraw.
        '-----------------------------------------------------------------------------------------------------

        gActiveCAD.ClearCommand()
        ' ClearCommand runs first, then AbortTool, then a redraw so the screen shows the state
        ' after the command is dropped.
        gActiveCAD.AbortTool()
        gActiveCAD.RedrawTool()

    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Get the selected line information.
        '-----------------------------------------------------------------------------------------------------

        GetSelectedLengths()

    End Sub

    Private Sub lblMeasure_Click(sender As Object, e As EventArgs) Handles lblMeasure.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Turn off the preview mode.
        '-----------------------------------------------------------------------------------------------------

        CAD1.SetPreviewMode(False)

    End Sub

    Private Sub btnOI_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnOI.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Show the ObjectInfo form.
        '-----------------------------------------------------------------------------------------------------

        frmObjectInfo.ShowDialog()

    End Sub

    Private Sub btnShowTags_ItemClick(sender As Object, e As EventArgs) Handles btnShowTags.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Hide or show piece tags by toggling the layer status.  Change the button image to
        '               reflect the changed status. 
        '-----------------------------------------------------------------------------------------------------

        If CAD1.GetLayerDisplay(47) = True Then
            gActiveCAD.SetLayerDisplay(47, False)
            btnShowTags.Caption = "Show Tags"
            btnShowTags.Glyph = My.Resources.ShowTags
        Else
            gActiveCAD.SetLayerDisplay(47, True)
            btnShowTags.Caption = "Hide Tags"
            btnShowTags.Glyph = My.Resources.HideTags
        End If

        gActiveCAD.RedrawTool()

    End Sub

    Private Sub btnLine_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnLine.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Draw a line using mouse clicks.
        '-----------------------------------------------------------------------------------------------------

        gActiveCAD.LineTool()

    End Sub

    Private Sub btnGX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnGX.ItemClick
        '--------------------------------------------------------------
        'Description:   Explode the selected object.
        '--------------------------------------------------------------

        If CAD1.IsAnythingSelected = True Then
            gActiveCAD.ExplodeTool()
            gActiveCAD.PurgeErased()
            gActiveCAD.RedrawTool()
        End If

    End Sub

    Private Sub btnReset_ItemClick(sender As Object, e As EventArgs) Handles btnReset.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Reset the Alter Pattern pattern to its original state.
        '-----------------------------------------------------------------------------------------------------

        Try

            sMsg = "This command CANNOT be undone. Reset Alter Patterns?"
            iResponse = CustomBox(sMsg, CustomBoxStyle.YesNo)

            ' Any answer other than No goes on with the reset.
            If iResponse = CustomBoxResults.No Then Exit Sub

            udtStyle.StyleType = enumStyleTypes.styAlter
            udtGlobal.PatternType = enumPatternTypes.ptChange
            GetPatternFilePath()

            ' The same base file that Load reads, so the drawing returns to its unaltered state
            ' and every alteration for every client is discarded.
            sFileName = gsFilePath & udtStyle.StyleNum & gsFileExt

            gActiveCAD.ClearDrawing()
            gActiveCAD.LoadLAS(sFileName)
            gActiveCAD.ZoomAllTool()

            '--------------------------------------------------------------
            'Reset the form.  
            '--------------------------------------------------------------

            gbGrade = True
            gbLabels = False
            gbSave = False

            btnGrade.Enabled = True
            btnLabels.Enabled = True
            btnSave.Enabled = False
            btnShowTags.Enabled = True
            btnReset.Enabled = False

            ' Returns to the first client, so the next Grade applies that client's alterations.
            giClientCounter = 0
            sbClientName.Caption = "Client: " & gsClientNames(0)

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub StartGrade()

        Try

            ' Clears undo history before altering, so Undo cannot step back into the pre-grade
            ' drawing.
            gActiveCAD.ClearUndoBuffer()
            giPieceCounter = 0
            '--------------------------------------------------------------
            'Start performing the change operations.
            '--------------------------------------------------------------

            StartAlterations()

            ' A single-client batch keeps the altered drawing on screen for review and saving. Any
            ' other batch type clears the drawing afterwards.
            If giBatchType = BatchType.SingleClient Then
                If giClientCount > 1 Then
                    ' The last client is index giClientCount - 1. For example, with 3 clients, a
                    ' counter of 2 disables Next, and counters 0 and 1 enable it.
                    If giClientCount - 1 = giClientCounter Then
                        gbNext = False
                        btnNext.Enabled = False
                    Else
                        gbNext = True
                        btnNext.Enabled = True
                    End If
                End If

                gbSave = True
                btnSave.Enabled = True

                ' Labels are added only when gbAddLabels is set, and before preview mode is turned
                ' off.
                If gbAddLabels = True Then
                    AddLabels()
                End If

                gActiveCAD.SetPreviewMode(False)

            Else
                '------------------------------------------------------------------------------------
                'This is not single client mode.
                '------------------------------------------------------------------------------------

                bSavePatternFlag = True
                btnSave.Enabled = False
                btnNext.Enabled = False
                btnShowTags.Enabled = False

                '------------------------------------------------------------------------------------
                'In batch mode clear the drawing and do not show the pattern.
                '------------------------------------------------------------------------------------

                gActiveCAD.ClearDrawing()
                gActiveCAD.RedrawTool()

            End If

            ' Runs in both modes, including on the drawing that batch mode has just cleared.
            gActiveCAD.ZoomAllTool()

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub btnNext_ItemClick(sender As Object, e As EventArgs) Handles btnNext.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Get the next client.
        '-----------------------------------------------------------------------------------------------------

        Try

            '----------------------------------------------------------------------
            'This button is disabled in batch mode.  Just exit is it is pressed.
            '----------------------------------------------------------------------

            If giClientCount <= 1 Or giClientCounter >= giClientCount - 1 Then Exit Sub

            udtGlobal.PatternType = enumPatternTypes.ptChange
            GetPatternFilePath()
            ' Each client starts again from the base style file, so one client's alterations never
            ' build on another's.
            sFileName = gsFilePath & udtStyle.StyleNum & gsFileExt

            gActiveCAD.SetConstructionPoint(False)
            ' Preview mode is turned on for the freshly loaded base pattern, as Load does in
            ' release mode.
            gActiveCAD.SetPreviewMode(True)
            gActiveCAD.ClearDrawing()
            gActiveCAD.RedrawTool()
            gActiveCAD.LoadLAS(sFileName)
            gActiveCAD.ZoomAllTool()

            gbGrade = True
            gbSave = False

            btnGrade.Enabled = True
            btnSave.Enabled = False

            ' The counter is increased only after the reload succeeds. An exception above leaves
            ' it on the current client.
            giClientCounter = giClientCounter + 1
            sbClientName.Caption = "Client: " & gsClientNames(giClientCounter)

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub btnSaveChart_Click(sender As Object, e As EventArgs) Handles btnSaveChart.Click
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   User clicked the Save Measurements button.  Save the measurements for the currently 
        '               selected client.
        '-----------------------------------------------------------------------------------------------------

        udtMeas.ChartType = MeasureChartType.Client
        udtMeas.ChartName = gsClientNames(giClientCounter)

        GetAlterMeasures()

        UpdateMeasurementChart()

    End Sub

    Private Sub btnSaveBase_Click(sender As Object, e As EventArgs) Handles btnSaveBase.Click
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   User clicked the Save Measurements button.  Save the base size measurements.
        '-----------------------------------------------------------------------------------------------------

        udtMeas.ChartType = MeasureChartType.Grade
        udtMeas.ChartName = gsBaseSizeName

        GetAlterBaseMeasures()

        UpdateMeasurementChart()

    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   User has selected the measurements page so bring the measurements info back into
        '               the form.
        '-----------------------------------------------------------------------------------------------------

        Try

            ' Only the second tab page (index 1) triggers the refresh; switching to any other page
            ' does nothing.
            If e.Page Is tabAll.TabPages(1) Then

                ' udtMeas is used for two charts in turn. The client chart is loaded and applied
                ' first, and only then is udtMeas pointed at the base-size chart, so each Set call
                ' reads the chart loaded just before it.
                udtMeas.ChartType = MeasureChartType.Client
                udtMeas.ChartName = gsClientNames(giClientCounter)

                LoadMeasurementChart()

                SetAlterMeasures()

                ' The bra size combos are loaded only for Bodice body types, once for the client
                ' and once for the base size.
                If udtGlobal.BodyType = BodyTypes.Bodice Then LoadBraSizeCombo()

                udtMeas.ChartType = MeasureChartType.Grade
                udtMeas.ChartName = gsBaseSizeName

                LoadMeasurementChart()

                SetAlterBaseMeasures()
                If udtGlobal.BodyType = BodyTypes.Bodice Then LoadBaseBraSizeCombo()

                ' The bust and bra frames are shown only for Bodice. For Pant and Skirt they are
                ' hidden, and any other body type leaves their visibility unchanged.
                Select Case udtGlobal.BodyType
                    Case BodyTypes.Bodice
                        fraBustFit.Visible = True
                        fraBraFit.Visible = True

                    Case BodyTypes.Pant
                        fraBustFit.Visible = False
                        fraBraFit.Visible = False

                    Case BodyTypes.Skirt
                        fraBustFit.Visible = False
                        fraBraFit.Visible = False

                End Select

            End If

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub btnLabels_ItemClick(sender As Object, e As EventArgs) Handles btnLabels.ItemClick
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Show the Labels form.
        '-----------------------------------------------------------------------------------------------------

        frmLabels.ShowDialog()

    End Sub

    Private Sub FillHeightCombo()
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Set the selected height in the combo box.
        '-----------------------------------------------------------------------------------------------------

        ricboTextHeight.Items.Clear()

        ' A stored height of zero is replaced by 0.5, which is also on the inch list below.
        If udtText.TextHeight = 0 Then udtText.TextHeight = 0.5   'Set the default text height.

        Select Case udtGlobal.iUnits

            ' In inches the stored height is shown as is; in centimetres it is shown after
            ' multiplying by dUnits and rounding to RoundUnits places.
            Case DrawingUnits.Inches
                ricboTextHeight.Items.Add(0.25)
                ricboTextHeight.Items.Add(0.5)
                ricboTextHeight.Items.Add(0.75)
                ricboTextHeight.Items.Add(1)
                cboTextHeight.EditValue = udtText.TextHeight.ToString

            Case DrawingUnits.Centimeters
                ' The centimetre choices pair in order with the inch choices: 0.6, 1.25, 2 and 2.5
                ' stand for 0.25, 0.5, 0.75 and 1, and cboTextHeight's handler maps them back that
                ' way.
                ricboTextHeight.Items.Add(0.6)
                ricboTextHeight.Items.Add(1.25)
                ricboTextHeight.Items.Add(2)
                ricboTextHeight.Items.Add(2.5)
                cboTextHeight.EditValue = Math.Round(udtText.TextHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        End Select

        ' The height sent to the CAD control is scaled by dUnits and rounded in both unit systems,
        ' and is applied with an object argument of -1.
        Dim dHgt As Double = Math.Round(udtText.TextHeight * udtGlobal.dUnits, udtGlobal.RoundUnits)
        gActiveCAD.SetTextHeight(-1, dHgt)

    End Sub

    Private Sub cboTextHeight_ItemClick(sender As Object, e As EventArgs) Handles cboTextHeight.EditValueChanged
        '-----------------------------------------------------------------------------------------------------
        'DESCRIPTION:   Change the text height of the selected objects.
        '-----------------------------------------------------------------------------------------------------

        Dim dNewHeight As Double = CDbl(cboTextHeight.EditValue)

        Select Case udtGlobal.iUnits
            Case DrawingUnits.Centimeters
                ' The match is exact on Double values. For example, choosing 1.25 sends 0.5 to
                ' ChangeRuleTextHeight, and any value not in this list is passed on unchanged.
                Select Case dNewHeight
                    Case 0.6
                        dNewHeight = 0.25
                    Case 1.25
                        dNewHeight = 0.5
                    Case 2.0
                        dNewHeight = 0.75
                    Case 2.5
                        dNewHeight = 1.0
                End Select

        End Select

        ' In inches the chosen value is passed on as is, so ChangeRuleTextHeight always receives a
        ' height on the inch scale for the listed centimetre choices.
        ChangeRuleTextHeight(dNewHeight)

    End Sub

End Class
