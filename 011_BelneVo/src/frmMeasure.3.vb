' Lets the user create, open, edit and print body measurement charts, and shows help for whichever
' measurement is active. The Load handler marks this form in gsFormFlag and gsHelpFlag, builds the
' chart controls and chart list, and then fills the form. The shared bIsLoading flag makes most
' handlers exit early until Load's Finally block clears it. Entering a measurement control sets
' giMeasIndex, then GetMeasuresHelp regenerates the help HTML and shows it. Some edits clear
' bChartSaved, and the New and Open buttons hand that flag to their helpers.
Option Explicit On

Imports System.IO
Imports System.Text
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils.CommonDialogs

Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' ChartType is set to the measurement chart before the chart list is loaded. Label defaults
    ''' are applied only after LoadMeasuresForm has filled the form, and help starts at measurement
    ''' index 1.
    ''' </summary>
    Private Sub frmMeasure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            udtMeas.ChartType = enumChartType.MeasChart

            Call LoadMeasurementChartControlArrays()
            Call LoadMeasurementChartListBox()
            Call LoadMeasuresForm(bChartSaved)

            If udtGlobal.MeasLabelDefaults = True Then Call SetDefaultMeasurementLabels()

            giMeasIndex = 1
            Call GetMeasuresHelp()

        Catch exError As Exception
            Const sSource As String = NameOf(frmMeasure_Load)
            Call GeneralError(sSource, exError)
        Finally
            ' The cursors are reset and bIsLoading is cleared even when loading throws, so the
            ' change handlers start responding either way.
            Me.Cursor = Cursors.Default
            My.Forms.frmMain.Cursor = Cursors.Default
            bIsLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Stores the zero-based body type index globally, reapplies the body-type layout, and moves
    ''' focus to the chest field.
    ''' </summary>
    Private Sub cmbBodyType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbBodyType.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtGlobal.BodyType = cmbBodyType.SelectedIndex
        Call BodyTypeOption()
        txtChest.Focus()
    End Sub

    Private Sub cmbChartType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbChartType.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' SelectedIndex is zero-based while ChartType values start at 1, so index 0 gives
        ' ChartType 1. The current chart is cleared before the list is reloaded for the new type.
        udtMeas.ChartType = cmbChartType.SelectedIndex + 1
        Call ClearChart()
        Call LoadMeasurementChartListBox()
    End Sub

    ''' <summary>
    ''' Keeps only letters, digits, underscores and spaces, so "My/Chart*1" becomes "MyChart1".
    ''' Char.IsLetterOrDigit also accepts non-Latin letters and digits.
    ''' </summary>
    Private Sub txtChartName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChartName.Leave
        Dim sOldString As String = txtChartName.Text
        Dim sbNewString = New StringBuilder
        Try
            For Each c As Char In sOldString
                If Char.IsLetterOrDigit(c) Or c = "_" Or c = " " Then sbNewString.Append(c)
            Next
            txtChartName.Text = sbNewString.ToString
        Catch exError As Exception
            Const sSource As String = NameOf(txtChartName_Leave)
            Call GeneralError(sSource, exError)
        End Try
    End Sub

    ''' <summary>
    ''' Click, selection change and focus each show help entry 19 for the bra size.
    ''' </summary>
    Private Sub cmbBraSize_Click(sender As System.Object, e As System.EventArgs) Handles cmbBraSize.Click, cmbBraSize.SelectedIndexChanged, cmbBraSize.GotFocus
        If bIsLoading = True Then Exit Sub
        giMeasIndex = 19
        Call GetMeasuresHelp()
    End Sub

    ''' <summary>
    ''' Tab 0 enables every toolbar button. Tab 1 leaves the buttons in whatever state they were in.
    ''' Tab 2 disables New, Open, Print and Delete but leaves Save and Done alone. Tab 3 writes the
    ''' chart summary to Contents\Summary\Chart.docx under the system path.
    ''' </summary>
    Private Sub tabMeas_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMeas.SelectedPageChanged
        Try
            If e.Page Is tabMeas.TabPages.Item(0) Then
                Me.btnNew.Enabled = True
                Me.btnOpen.Enabled = True
                Me.btnSave.Enabled = True
                Me.btnPrint.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnDone.Enabled = True
            ElseIf e.Page Is tabMeas.TabPages.Item(1) Then
                'do not activate controls!
            ElseIf e.Page Is tabMeas.TabPages.Item(2) Then
                Me.btnNew.Enabled = False
                Me.btnOpen.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnDelete.Enabled = False

            ElseIf e.Page Is tabMeas.TabPages.Item(3) Then
                Dim sFile As String = gsSystemPath & "\Contents\Summary\Chart.docx"
                Call PrintMeasurementsRTF(sFile, False, True)
            End If
        Catch exError As Exception
            Const sSource As String = NameOf(tabMeas_SelectedPageChanged)
            Call GeneralError(sSource, exError)
        End Try
    End Sub

    ''' <summary>
    ''' Each box's Tag holds its measurement index, which becomes giMeasIndex so the help pane
    ''' follows focus. The sender must be a FocusedTextBox for the cast to work.
    ''' </summary>
    Private Sub TextBoxesGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeight.Enter, txtHip.Enter, _
           txtWaist.Enter, txtNeck.Enter, txtBWidth.Enter, txtBustRadius.Enter, txtBustPt.Enter, txtBustDepth.Enter, _
           txtBustCurve.Enter, txtBustMound.Enter, txtShWrist.Enter, txtBicep.Enter, txtBraBustCir.Enter, _
           txtChest.Enter, txtCb.Enter, txtCrotchLength.Enter, txtBraBustPt.Enter, txtBSlope.Enter

        If bIsLoading = True Then Exit Sub
        Dim G As FocusedTextBox.FocusedTextBox
        G = sender
        Dim iTag As Integer = G.Tag
        giMeasIndex = iTag
        Call GetMeasuresHelp()
    End Sub


    ''' <summary>
    ''' cmbAge_SelectedIndexChanged also handles SelectedIndexChanged. A new selection therefore
    ''' both shows help entry 25 and marks the chart unsaved.
    ''' </summary>
    Private Sub cmbAge_Click(sender As Object, e As System.EventArgs) Handles cmbAge.Click, cmbAge.GotFocus, cmbAge.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' Also runs on Click and GotFocus to show the age help.
        giMeasIndex = 25
        Call GetMeasuresHelp()
    End Sub

    Private Sub cmbAge_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbAge.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        bChartSaved = False
    End Sub

    ''' <summary>
    ''' The Tag indexes the txtMeasure array. A box left empty skips validation. Otherwise the
    ''' child/missy body type uses the child checks and every other body type uses the general
    ''' checks.
    ''' </summary>
    Private Sub TextBoxesLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeight.Leave, txtHip.Leave, txtWaist.Leave, txtNeck.Leave, txtBWidth.Leave, _
        txtBustRadius.Leave, txtBustPt.Leave, txtBustDepth.Leave, txtBustCurve.Leave, txtBustMound.Leave, txtShWrist.Leave, _
         txtBicep.Leave, txtBraBustCir.Leave, txtChest.Leave, txtCb.Leave, txtCrotchLength.Leave, txtBraBustPt.Leave

        Dim bIsNull As Boolean = False
        If bIsLoading = True Then Exit Sub
        Dim G As FocusedTextBox.FocusedTextBox
        G = sender
        Dim iTag As Integer = G.Tag
        If Not (txtMeasure(iTag) Is Nothing) And txtMeasure(iTag).Text = "" Then bIsNull = True
        If bIsNull = False Then
            Select Case udtGlobal.BodyType
                Case enumBodyType.CHILD_MISSY
                    Call CheckChildMeasurementInput()
                Case Else
                    Call CheckMeasurementInput()
            End Select
        End If
    End Sub

    Private Sub TextBoxesChanged(sender As Object, e As EventArgs) Handles txtHeight.TextChanged, txtHip.TextChanged, _
        txtWaist.TextChanged, txtNeck.TextChanged, txtBWidth.TextChanged, txtBustRadius.TextChanged, txtBustPt.TextChanged, _
        txtBustDepth.TextChanged, txtBustCurve.TextChanged, txtBustMound.TextChanged, txtShWrist.TextChanged, _
        txtBicep.TextChanged, txtBraBustCir.TextChanged, txtChest.TextChanged, txtCb.TextChanged, txtCrotchLength.TextChanged, txtBSlope.TextChanged, _
        txtBraBustPt.TextChanged

        If bIsLoading = True Then Exit Sub
        ' Typing marks the chart unsaved only in retail mode. In other modes bChartSaved is left
        ' as it is.
        If gbRetailMode = True Then bChartSaved = False

    End Sub

    Private Sub chkChartActive_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkChartActive.CheckedChanged
        If bIsLoading = True Then Exit Sub
        udtMeas.ChartActive = chkChartActive.Checked
    End Sub

    ''' <summary>
    ''' Stores the show-all setting, updates the chart, and then reloads the chart list, so the list
    ''' is built after the setting has changed.
    ''' </summary>
    Private Sub chkShowAllCharts_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkActive.CheckedChanged
        If bIsLoading = True Then Exit Sub
        udtShow.ShowAllCharts = chkActive.Checked
        Call UpdateMeasurementChart()
        Call LoadMeasurementChartListBox()
    End Sub

    ''' <summary>
    ''' The chart opens only when exactly one item is selected. It loads the main and optional chart
    ''' data, reapplies default labels if enabled, and marks the chart as saved because it matches
    ''' what was just loaded. With nothing selected the user is prompted, and more than one
    ''' selection does nothing.
    ''' </summary>
    Private Sub lstCharts_DoubleClick(sender As Object, e As System.EventArgs) Handles lstCharts.DoubleClick
        If Me.lstCharts.SelectedItems.Count = 1 Then
            udtMeas.ChartName = Me.lstCharts.SelectedItems.Item(0).ToString
            Call OpenMeasurementChart()
            Call OpenOptionalMeasurementChart()
            If udtGlobal.MeasLabelDefaults = True Then Call SetDefaultMeasurementLabels()
            bChartSaved = True
        ElseIf Me.lstCharts.SelectedItems.Count = 0 Then
            sMsg = "Please select a measurement chart from the list box."
            iResponse = CustomBox(sMsg, enumCustomBox.OKOnly)
        End If
    End Sub

    ''' <summary>
    ''' Each bust check box sets its own giMeasIndex (18, 14, 16, 17 or 15), stores its flag in
    ''' Calc, and redraws the controls through SetMeasureControls. None of them calls
    ''' GetMeasuresHelp, so the help pane is not refreshed here.
    ''' </summary>
    Private Sub chkBustRadius_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkBustRadius.CheckedChanged
        If bIsLoading = True Then Exit Sub
        giMeasIndex = 18
        Calc.BustRadius = chkBustRadius.Checked
        Call SetMeasureControls()
    End Sub

    Private Sub chkBraBustCir_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkBraBustCir.CheckedChanged
        If bIsLoading = True Then Exit Sub
        giMeasIndex = 14

        Calc.BraBustCir = chkBraBustCir.Checked
        Call SetMeasureControls()
    End Sub

    Private Sub chkBustMound_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkBustMound.CheckedChanged
        If bIsLoading = True Then Exit Sub
        giMeasIndex = 16
        Calc.BustMound = chkBustMound.Checked
        Call SetMeasureControls()
    End Sub

    Private Sub chkBustCurve_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkBustCurve.CheckedChanged
        If bIsLoading = True Then Exit Sub
        giMeasIndex = 17
        Calc.BustCurve = chkBustCurve.Checked
        Call SetMeasureControls()
    End Sub

    Private Sub chkBraBustPt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkBraBustPt.CheckedChanged
        If bIsLoading = True Then Exit Sub
        giMeasIndex = 15
        Calc.BraBustPt = chkBraBustPt.Checked
        Call SetMeasureControls()
    End Sub

    ''' <summary>
    ''' The optional box's Tag selects the optional help entry. It is written to the same
    ''' gsMeasHelpHTML path as the main help and shown in webOptional, or a blank page is shown when
    ''' no file exists.
    ''' </summary>
    Private Sub txtOptionalMeas(sender As System.Object, e As System.EventArgs) Handles txtKneeDepth.Enter, txtElbowLength.Enter, txtHighHipCir.Enter, _
        txtSideseamFloor.Enter, txtKneeLength.Enter, txtFloorLength.Enter, txtUnderBust.Enter, txtWristLength.Enter, txtShortLength.Enter, _
        txtInseamLength.Enter
        If bIsLoading = True Then Exit Sub
        Dim G As FocusedTextBox.FocusedTextBox
        G = sender
        Dim iTag As Integer = G.Tag
        Call GenerateOptionalMeasuresHelpHTML(iTag)
        If File.Exists(gsMeasHelpHTML) = True Then
            webOptional.Navigate(gsMeasHelpHTML)
        Else
            webOptional.Navigate("about:blank")
        End If
    End Sub

    ''' <summary>
    ''' When enabled, each non-empty label is copied into DMeasText1 to DMeasText10, and an empty
    ''' label keeps its previous default. UpdateSettings runs whether the box was checked or
    ''' cleared.
    ''' </summary>
    Private Sub chkSaveLabels_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSaveLabels.CheckedChanged
        If bIsLoading = True Then Exit Sub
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

        Call UpdateSettings()
    End Sub

    ''' <summary>
    ''' Also runs on GotFocus, where Checked is stored unchanged and help entry 24 is shown.
    ''' </summary>
    Private Sub chkSeated_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkSeated.CheckedChanged, chkSeated.GotFocus
        If bIsLoading = True Then Exit Sub
        udtMeas.SeatedFigure = chkSeated.Checked
        giMeasIndex = 24
        Call GetMeasuresHelp()

    End Sub

    ''' <summary>
    ''' Despite its name, this handles only Enter events. Entering any optional value box or label
    ''' box blanks the optional help pane.
    ''' </summary>
    Private Sub txtMeas_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMeas1.Enter, txtMeas2.Enter, txtMeas3.Enter, _
        txtMeas4.Enter, txtMeas5.Enter, txtMeas6.Enter, _
        txtMeas7.Enter, txtMeas8.Enter, txtMeas9.Enter, txtMeas10.Enter, lblMeas1.Enter, lblMeas2.Enter, lblMeas3.Enter, _
        lblMeas4.Enter, lblMeas5.Enter, lblMeas6.Enter, lblMeas7.Enter, lblMeas8.Enter, lblMeas9.Enter, lblMeas10.Enter
        'do not remove this
        webOptional.Navigate("about:blank")
    End Sub

    ''' <summary>
    ''' Callers set giMeasIndex before calling. The main help pane shows the generated file, or a
    ''' blank page when the file was not written.
    ''' </summary>
    Private Sub GetMeasuresHelp()
        Call GenerateMeasuresHelpHTML()
        If File.Exists(gsMeasHelpHTML) = True Then
            webMeasuresHelp.Navigate(gsMeasHelpHTML)
        Else
            webMeasuresHelp.Navigate("about:blank")
        End If
    End Sub

    ''' <summary>
    ''' Remembers the notes box's Tag in senderTag so the context menu commands act on that box.
    ''' </summary>
    Private Sub TextBoxes_Enter(sender As Object, e As EventArgs) Handles txtNotes.Enter
        Dim G As FocusedTextBox.FocusedTextBox
        G = DirectCast(sender, FocusedTextBox.FocusedTextBox)
        senderTag = G.Tag
    End Sub

    ''' <summary>
    ''' The menu item's Tag selects the command: 0 cut, 1 copy, 2 paste, 3 select all. The command
    ''' applies to ClickedTextBox(senderTag), the box last entered. Other Tag values do nothing, and
    ''' errors are reported with the form name as a prefix.
    ''' </summary>
    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
       Handles CutToolStripMenuItem.Click, CopyToolStripMenuItem.Click, PasteToolStripMenuItem.Click, SelectAllToolStripMenuItem.Click
        Dim G As ToolStripMenuItem
        G = DirectCast(sender, ToolStripMenuItem)
        menuTag = CInt(G.Tag)
        Try
            Select Case CInt(menuTag)
                Case 0
                    DirectCast(ClickedTextBox(senderTag), TextBoxBase).Cut()
                Case 1
                    DirectCast(ClickedTextBox(senderTag), TextBoxBase).Copy()
                Case 2
                    DirectCast(ClickedTextBox(senderTag), TextBoxBase).Paste()
                Case 3
                    DirectCast(ClickedTextBox(senderTag), TextBoxBase).SelectAll()
            End Select
        Catch exError As Exception
            Const sSource As String = NameOf(ToolStripMenuItem_Click)
            Call GeneralError(Me.Name & " " & sSource, exError)
        End Try

    End Sub

    ''' <summary>
    ''' New and Open pass the form's saved state to shared helpers rather than acting on the chart
    ''' directly.
    ''' </summary>
    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.ItemClick
        Call MeasureNewBtn(bChartSaved)
    End Sub

    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen.ItemClick
        Call MeasureOpenBtn(bChartSaved)
    End Sub

End Class
