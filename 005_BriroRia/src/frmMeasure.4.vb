' Runs the measurement chart form: loading, per-field help, triggers for checking input, opening
' charts and the toolbar buttons. The handlers share bIsLoading, which mutes them while the form
' fills its own controls; the load's Finally block clears it. They also share giMeasIndex, which
' handlers set just before calling GetMeasuresHelp to refresh the help browser. bChartSaved tracks
' unsaved edits: some edits clear it, opening a chart from the list sets it, and the toolbar
' handlers pass it to shared routines.
Imports CADEngineCameo.NET
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports FocusedTextBox
Imports System.Text
Imports System.IO
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports PLUSManaged
Imports DevExpress.XtraRichEdit
Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Level Declarations"
#End Region

#Region " Form Load Event"
    ''' <summary>
    ''' Errors in any setup step go to GeneralError. The Finally block still restores the default
    ''' cursor on this form and on frmMain and clears bIsLoading, so the event handlers below start
    ''' reacting even if loading failed partway.
    ''' </summary>
    Private Sub frmMeasure_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = Name
            gsHelpFlag = Name

            LoadMeasurementChartControlArrays()
            LoadMeasurementChartListBox()

            LoadMeasuresForm(bChartSaved)

            'Default measurement labels
            If udtGlobal.MeasLabelDefaults = True Then SetDefaultMeasurementLabels()

            ' Help opens on index 1. Every handler that changes giMeasIndex for help calls
            ' GetMeasuresHelp right after it.
            giMeasIndex = 1 'Chart Name

            GetMeasuresHelp()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            bIsLoading = False

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' The selected index is stored as the body type. TextBoxesLeave treats value 2 as Child and
    ''' checks child input, and any other value as adult.
    ''' </summary>
    Private Sub cmbBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBodyType.SelectedIndexChanged

        If Not bIsLoading Then
            udtGlobal.BodyType = cmbBodyType.SelectedIndex
            BodyTypeOption()
            txtChest.Focus()
        End If

    End Sub

    Private Sub cmbChartType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChartType.SelectedIndexChanged

        If Not bIsLoading Then
            ' ChartType is one-based while the combo index is zero-based, so the first entry
            ' (index 0) stores 1.
            udtMeas.ChartType = cmbChartType.SelectedIndex + 1

            'Clear the measurement chart box
            ClearChart()

            'Update the chart list
            LoadMeasurementChartListBox()
        End If

    End Sub
    ''' <summary>
    ''' Keeps only letters, digits, underscores and spaces, so "Jane's-Chart 2" becomes "Janes Chart
    ''' 2". A name made only of other characters ends up empty.
    ''' </summary>
    Private Sub txtChartName_Leave(sender As Object, e As EventArgs) Handles txtChartName.Leave

        Dim sInput As String = txtChartName.Text
        Dim sbOutput As New StringBuilder

        Try
            For Each c As Char In sInput
                If Char.IsLetterOrDigit(c) Or c = "_" OrElse c = " "c Then
                    sbOutput.Append(c)
                End If
            Next

            txtChartName.Text = sbOutput.ToString

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Bound to selection, click and focus, so the bra size help (index 19) appears as soon as the
    ''' user reaches the combo.
    ''' </summary>
    Private Sub cmbBraSize_Click(sender As Object, e As EventArgs) _
   Handles cmbBraSize.SelectedIndexChanged, cmbBraSize.Click, cmbBraSize.GotFocus

        If Not bIsLoading Then
            giMeasIndex = 19
            GetMeasuresHelp()
        End If

    End Sub

    ''' <summary>
    ''' Page 0 enables all six toolbar buttons. Page 2 disables four of them and leaves Save and
    ''' Done as they were. Page 1 changes nothing, so the buttons keep the state left by the
    ''' previous page.
    ''' </summary>
    Private Sub tabMeas_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabMeas.SelectedPageChanged

        Try
            If e.Page Is tabMeas.TabPages(0) Then 'Measurement Chart
                btnNew.Enabled = True
                btnOpen.Enabled = True
                btnSave.Enabled = True
                btnPrint.Enabled = True
                btnDelete.Enabled = True
                btnDone.Enabled = True
            ElseIf e.Page Is tabMeas.TabPages(1) Then 'Optional Measurements
                'Dont do anything
            ElseIf e.Page Is tabMeas.TabPages(2) Then 'Notes    
                'Disable the keys that are not used (keys to the File tab)
                btnNew.Enabled = False
                btnOpen.Enabled = False
                btnPrint.Enabled = False
                btnDelete.Enabled = False
            ElseIf e.Page Is tabMeas.TabPages(3) Then 'Measurements summary
                'Update print information in preview window.
                Dim sFilePath As String = gsSystemPath & "\Contents\Summary\Chart.docx"

                ' Rebuilds the summary document each time the summary page is shown, so it
                ' reflects the current field values.
                PrintMeasurementsRTF(sFilePath, False, True)

            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Each text box's Tag holds its measurement index. CInt converts it and DirectCast requires
    ''' the sender to be a FocusedTextBox. txtBSlope shows help on entry but is not in the Leave
    ''' list, so leaving it runs no input check.
    ''' </summary>
    Private Sub TextBoxesGotFocus(sender As Object, e As EventArgs) _
  Handles txtCrotchLength.Enter, txtHeight.Enter, txtHip.Enter, txtWaist.Enter, txtNeck.Enter, txtBWidth.Enter, txtChest.Enter, txtBicep.Enter, txtCb.Enter, txtBustRadius.Enter, txtBustPt.Enter, txtBustCurve.Enter, txtBustMound.Enter, txtBustDepth.Enter, txtBraBustPt.Enter, txtBraBustCir.Enter, txtShWrist.Enter, txtBSlope.Enter

        If Not bIsLoading Then

            Dim iTag As Integer = CInt(DirectCast(sender, FocusedTextBox.FocusedTextBox).Tag)

            giMeasIndex = iTag
            GetMeasuresHelp()
        End If

    End Sub
    ''' <summary>
    ''' Bound to Click and GotFocus as well, so the age help shows even when the selection does not
    ''' change.
    ''' </summary>
    Private Sub cmbAge_Click(sender As Object, e As EventArgs) _
      Handles cmbAge.SelectedIndexChanged, cmbAge.Click, cmbAge.GotFocus

        If Not bIsLoading Then
            giMeasIndex = 21
            ' Also runs on Click and GotFocus to show the age help.
            GetMeasuresHelp()
        End If

    End Sub

    ''' <summary>
    ''' Handles the same SelectedIndexChanged event as cmbAge_Click, so an age change both shows
    ''' help and marks the chart unsaved.
    ''' </summary>
    Private Sub cmbAge_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAge.SelectedIndexChanged

        If Not bIsLoading Then bChartSaved = False

    End Sub

    ''' <summary>
    ''' The Tag also indexes the txtMeasure array, so each box's Tag must match its slot there.
    ''' </summary>
    Private Sub TextBoxesLeave(sender As Object, e As EventArgs) _
   Handles txtCrotchLength.Leave, txtHeight.Leave, txtHip.Leave, txtWaist.Leave, txtNeck.Leave, txtBWidth.Leave, txtChest.Leave, txtBicep.Leave, txtCb.Leave, txtBustRadius.Leave, txtBustPt.Leave, txtBustCurve.Leave, txtBustMound.Leave, txtBustDepth.Leave, txtBraBustPt.Leave, txtBraBustCir.Leave, txtShWrist.Leave

        Dim bSkip As Boolean = False
        If Not bIsLoading Then

            Dim iABIndex As Integer = CInt(DirectCast(sender, FocusedTextBox.FocusedTextBox).Tag)

            ' A blank field skips the check, so leaving an empty box does not trigger validation.
            If Not txtMeasure(iABIndex) Is Nothing And txtMeasure(iABIndex).Text = "" Then bSkip = True

            If bSkip = False Then
                Select Case udtGlobal.BodyType
                    Case 2          'Child
                        CheckChildMeasurementInput()
                    Case Else       'Adult and Intl
                        CheckMeasurementInput()
                End Select
            End If
        End If

    End Sub
    Private Sub TextBoxesChanged(sender As Object, e As EventArgs) _
  Handles txtCrotchLength.TextChanged, txtHeight.TextChanged, txtHip.TextChanged, txtWaist.TextChanged, txtNeck.TextChanged, txtBWidth.TextChanged, txtChest.TextChanged, txtBicep.TextChanged, txtCb.TextChanged, txtBustRadius.TextChanged, txtBustPt.TextChanged, txtBustCurve.TextChanged, txtBustMound.TextChanged, txtBustDepth.TextChanged, txtBraBustPt.TextChanged, txtBraBustCir.TextChanged, txtShWrist.TextChanged, txtBSlope.TextChanged

        ' Typing marks the chart unsaved only in retail mode. Outside it, field edits leave
        ' bChartSaved unchanged.
        If Not bIsLoading And gbRetailMode = True Then bChartSaved = False

    End Sub
    Private Sub chkChartActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkChartActive.CheckedChanged

        If Not bIsLoading Then
            udtMeas.ChartActive = chkChartActive.Checked
        End If

    End Sub
    ''' <summary>
    ''' The setting is written through UpdateMeasurementChart first, then the list is reloaded so it
    ''' shows or hides charts to match the new flag.
    ''' </summary>
    Private Sub chkShowAllCharts_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged

        If Not bIsLoading Then
            udtShow.ShowAllCharts = chkActive.Checked

            'Update the db
            UpdateMeasurementChart()

            'Reload the list box
            LoadMeasurementChartListBox()
        End If

    End Sub


    ''' <summary>
    ''' Acts only when exactly one chart is selected. It loads the main and optional measurements by
    ''' name, reapplies default labels if that option is on, and marks the chart saved because the
    ''' form now matches what was stored. With no selection a message appears; with several selected
    ''' nothing happens.
    ''' </summary>
    Private Sub lstCharts_DoubleClick(sender As Object, e As EventArgs) Handles lstCharts.DoubleClick

        If lstCharts.SelectedItems.Count = 1 Then

            udtMeas.ChartName = lstCharts.SelectedItems(0).ToString()
            OpenMeasurementChart()
            OpenOptionalMeasurementChart()

            'Default measurement labels
            If udtGlobal.MeasLabelDefaults = True Then SetDefaultMeasurementLabels()

            bChartSaved = True

        ElseIf lstCharts.SelectedItems.Count = 0 Then
            sMsg = "Please select a measurement chart from the list box."
            iResponse = CustomBox(sMsg, 1)

        End If

    End Sub

    ''' <summary>
    ''' Each bust checkbox follows the same pattern: set its help index, store the flag on Calc,
    ''' then call SetMeasureControls to refresh the controls. These handlers do not call
    ''' GetMeasuresHelp.
    ''' </summary>
    Private Sub chkBustRadius_CheckedChanged(sender As Object, e As EventArgs) Handles chkBustRadius.CheckedChanged

        If Not bIsLoading Then
            giMeasIndex = 18
            Calc.BustRadius = chkBustRadius.Checked
            SetMeasureControls()
        End If

    End Sub

    ''' <summary>
    ''' Help index 14 goes with BraBustCir.
    ''' </summary>
    Private Sub chkBraBustCir_CheckedChanged(sender As Object, e As EventArgs) Handles chkBraBustCir.CheckedChanged
        If Not bIsLoading Then
            giMeasIndex = 14
            Calc.BraBustCir = chkBraBustCir.Checked
            SetMeasureControls()
        End If
    End Sub

    ''' <summary>
    ''' Help index 16 goes with BustMound.
    ''' </summary>
    Private Sub chkBustMound_CheckedChanged(sender As Object, e As EventArgs) Handles chkBustMound.CheckedChanged

        If Not bIsLoading Then
            giMeasIndex = 16
            Calc.BustMound = chkBustMound.Checked
            SetMeasureControls()
        End If

    End Sub

    ''' <summary>
    ''' Help index 17 goes with BustCurve.
    ''' </summary>
    Private Sub chkBustCurve_CheckedChanged(sender As Object, e As EventArgs) Handles chkBustCurve.CheckedChanged
        If Not bIsLoading Then
            giMeasIndex = 17
            Calc.BustCurve = chkBustCurve.Checked
            SetMeasureControls()
        End If
    End Sub

    ''' <summary>
    ''' Help index 15 goes with BraBustPt.
    ''' </summary>
    Private Sub chkBraBustPt_CheckedChanged(sender As Object, e As EventArgs) Handles chkBraBustPt.CheckedChanged
        If Not bIsLoading Then
            giMeasIndex = 15
            Calc.BraBustPt = chkBraBustPt.Checked
            SetMeasureControls()
        End If
    End Sub

    ''' <summary>
    ''' Optional fields build their help from their own Tag into the separate webOptional pane. The
    ''' same gsMeasHelpHTML path is used for the main help, and if no file exists there the pane
    ''' falls back to a blank page.
    ''' </summary>
    Private Sub txtOptionalMeas(sender As Object, e As EventArgs) Handles _
        txtInseamLength.Enter, txtWristLength.Enter, txtShortLength.Enter, txtUnderBust.Enter, txtKneeDepth.Enter, txtElbowLength.Enter, txtHighHipCir.Enter, txtSideseamFloor.Enter, txtKneeLength.Enter, txtFloorLength.Enter

        If Not bIsLoading Then
            Dim iTag As Integer = CInt(DirectCast(sender, FocusedTextBox.FocusedTextBox).Tag)

            'Populate Help HTML for Optional Measures
            GenerateOptionalMeasuresHelpHTML(iTag)
            If File.Exists(gsMeasHelpHTML) Then
                webOptional.Navigate(gsMeasHelpHTML)
            Else
                webOptional.Navigate("about:blank")
            End If
        End If

    End Sub

    ''' <summary>
    ''' When the option is turned on, each non-empty label becomes the stored default. A blank label
    ''' leaves its earlier default in place. The config is written whether the option is turned on
    ''' or off.
    ''' </summary>
    Private Sub chkSaveLabels_CheckedChanged(sender As Object, e As EventArgs) Handles chkSaveLabels.CheckedChanged

        If Not bIsLoading Then

            udtGlobal.MeasLabelDefaults = chkSaveLabels.Checked
            If udtGlobal.MeasLabelDefaults = True Then
                If lblMeas1.Text <> "" Then udtOptionalChart.DMeasText1 = lblMeas1.Text
                If lblMeas2.Text <> "" Then udtOptionalChart.DMeasText2 = lblMeas2.Text
                If lblMeas3.Text <> "" Then udtOptionalChart.DMeasText3 = lblMeas3.Text
                If lblMeas4.Text <> "" Then udtOptionalChart.DMeasText4 = lblMeas4.Text
                If lblMeas5.Text <> "" Then udtOptionalChart.DMeasText5 = lblMeas5.Text
                If lblMeas6.Text <> "" Then udtOptionalChart.DMeasText6 = lblMeas6.Text
                If lblMeas7.Text <> "" Then udtOptionalChart.DMeasText7 = lblMeas7.Text
                If lblMeas8.Text <> "" Then udtOptionalChart.DMeasText8 = lblMeas8.Text
                If lblMeas9.Text <> "" Then udtOptionalChart.DMeasText9 = lblMeas9.Text
                If lblMeas10.Text <> "" Then udtOptionalChart.DMeasText10 = lblMeas10.Text
            End If

            UpdateConfigSettings()

        End If

    End Sub

    ''' <summary>
    ''' Also runs on GotFocus, so SeatedFigure is written from the current check state whenever the
    ''' box is focused, not only when it changes.
    ''' </summary>
    Private Sub chkSeated_CheckedChanged(sender As Object, e As EventArgs) _
     Handles chkSeated.CheckedChanged, chkSeated.GotFocus

        If Not bIsLoading Then
            udtMeas.SeatedFigure = chkSeated.Checked
            giMeasIndex = 20
            GetMeasuresHelp()
        End If

    End Sub

    ''' <summary>
    ''' Entering any custom measurement field or its label clears the optional help pane, since
    ''' those fields have no help topic.
    ''' </summary>
    Private Sub txtMeas_TextChanged(sender As Object, e As EventArgs) _
    Handles txtMeas10.Enter, txtMeas9.Enter, txtMeas8.Enter, lblMeas10.Enter, txtMeas1.Enter, txtMeas6.Enter, lblMeas9.Enter, txtMeas7.Enter, lblMeas8.Enter, lblMeas6.Enter, txtMeas5.Enter, lblMeas5.Enter, txtMeas4.Enter, lblMeas7.Enter, txtMeas3.Enter, lblMeas3.Enter, txtMeas2.Enter, lblMeas4.Enter, lblMeas2.Enter, lblMeas1.Enter
        webOptional.Navigate("about:blank")
    End Sub

    Private Sub GetMeasuresHelp()
        'Load Measurements Help File
        GenerateMeasuresHelpHTML()
        If File.Exists(gsMeasHelpHTML) Then
            webMeasuresHelp.Navigate(gsMeasHelpHTML)
        Else
            webMeasuresHelp.Navigate("about:blank")
        End If

    End Sub

    ''' <summary>
    ''' Remembers which notes box the user entered, so the context menu acts on it through
    ''' ClickedTextBox.
    ''' </summary>
    Private Sub TextBoxes_Enter(sender As Object, e As EventArgs) Handles txtNotes.Enter
        senderTag = CInt(DirectCast(sender, FocusedTextBox.FocusedTextBox).Tag)
    End Sub

    ''' <summary>
    ''' Menu item Tags 0 to 3 map to cut, copy, paste and select all. Any other Tag matches no case
    ''' and does nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click, CopyToolStripMenuItem.Click, PasteToolStripMenuItem.Click, SelectAllToolStripMenuItem.Click

        menuTag = CInt(DirectCast(sender, ToolStripMenuItem).Tag)

        Try
            Select Case menuTag
                Case 0
                    ClickedTextBox(senderTag).Cut()
                Case 1
                    ClickedTextBox(senderTag).Copy()
                Case 2
                    ClickedTextBox(senderTag).Paste()
                Case 3
                    ClickedTextBox(senderTag).SelectAll()
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Name & " " & sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' New, Open, Save and Done pass bChartSaved so the shared routines can act on the unsaved
    ''' state. Delete, Print and Report pass nothing.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick
        MeasureNewBtn(bChartSaved)
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        MeasureOpenBtn(bChartSaved)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        MeasureSaveBtn(bChartSaved)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        MeasureDeleteBtn()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        MeasurePrintBtn()

    End Sub

    Private Sub btnReport_ItemClick(sender As Object, e As EventArgs) Handles btnEditor.ItemClick
        MeasureReportBtn()
    End Sub

    ''' <summary>
    ''' All three photo slots share this handler; the shared routine gets the sender to tell which
    ''' button was pressed.
    ''' </summary>
    Private Sub btnOpenPhoto_Click(sender As Object, e As EventArgs) Handles _
        btnOpen0.Click, btnOpen2.Click, btnOpen1.Click
        MeasureOpenPhotoBtns(sender, sPhotoPath)
    End Sub

    Private Sub btnClearPhoto_Click(sender As Object, e As EventArgs) Handles _
       btnClear0.Click, btnClear2.Click, btnClear1.Click
        MeasureClearPhotoBtns(sender)
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        MeasureDoneBtn(bChartSaved)
    End Sub
End Class
