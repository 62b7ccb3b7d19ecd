Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit

Module modMeasuresForm
    ''' <summary>
    ''' These are module-level scratch values. Each routine sets them before reading them, so
    ''' nothing passes between calls through them.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    ''' <summary>
    ''' The flag is ByRef so the caller's saved state turns True when the previously viewed chart is
    ''' found and reopened. It is never set False here.
    ''' </summary>
    Friend Sub LoadMeasuresForm(ByRef bChartSaved As Boolean)
        'Purpose: Load the measurement form.
        '  Inputs: bChartSaved as Boolean = There is no custom chart or measurement chart is saved; True or False
        ' Outputs: None.
        'Calls To: modMeasures.SetCalcCheckBoxes; modMeasures.LoadBraSizeCombo; modMeasures.LoadAgeCombo; modMeasuresDB.CheckforMeasurementRecord; modMeasures.OpenMeasurementChart, modMeasuresOptional.OpenOptionalMeasurementChart; modUtilities.GetDate
        '   Calls From: modStartUp.ShowForm
        '    Routines: 2
        Dim bLoadedFlag As Boolean
        Try
            'Set the default chart type and load the commonly used form controls.
            frmMeasure.cmbChartType.SelectedIndex = 0
            ' BodyType is used directly as the combo index, so its values must follow the list
            ' order Standard, Petite, Children (0, 1, 2).
            frmMeasure.cmbBodyType.SelectedIndex = udtGlobal.BodyType
            frmMeasure.chkActive.Checked = udtShow.ShowAllCharts
            frmMeasure.chkChartActive.Checked = True
            udtMeas.ChartActive = True
            udtMeas.ChartType = 1      'Standard Body Type
            ' This flag is reset on every load. Done refuses to close while it is False.
            gbChartLoadedFlag = False
            frmMeasure.txtDate.Text = GetDate(Today.Date.ToString)
            'Load other commonly used controls arrays.
            Select Case udtGlobal.BodyType
                Case BodyTypes.Standard
                    'Load the bust and bra fit elements.
                    Select Case udtGlobal.CameoModule
                        ' Other modules skip the calc check boxes and leave fraBraFit as it was,
                        ' but the bra size combo below is still loaded.
                        Case CameoModules.BriroRia, CameoModules.CAMEO, CameoModules.VELSANIA, CameoModules.CameoW, CameoModules.CameoFit
                            frmMeasure.fraBraFit.Visible = True
                            SetCalcCheckBoxes()
                    End Select
                    LoadBraSizeCombo()
                    frmMeasure.fraBustFit.Visible = True
                    frmMeasure.lblAge.Visible = False
                    frmMeasure.cmbAge.Visible = False
                    frmMeasure.txtUnderBust.Enabled = True
                Case BodyTypes.Petite
                    frmMeasure.fraBustFit.Visible = False
                    frmMeasure.fraBraFit.Visible = False
                    frmMeasure.lblAge.Visible = False
                    frmMeasure.cmbAge.Visible = False
                    frmMeasure.txtUnderBust.Enabled = False
                Case BodyTypes.Children
                    frmMeasure.fraBustFit.Visible = False
                    frmMeasure.fraBraFit.Visible = False
                    frmMeasure.cmbAge.Visible = True
                    frmMeasure.lblAge.Visible = True
                    frmMeasure.txtUnderBust.Enabled = False
                    LoadAgeCombo()
            End Select
            ' An empty ChartName skips the reselection, leaving nothing selected in the list and
            ' bChartSaved unchanged.
            If (udtMeas.ChartName <> String.Empty) Then
                Dim iListItems As Integer = frmMeasure.lstCharts.Items.Count - 1
                Dim sListItems As String
                'Select the previously viewed chart.
                For iMeas = 0 To iListItems
                    sListItems = frmMeasure.lstCharts.Items(iMeas).ToString
                    If (sListItems = udtMeas.ChartName) Then
                        bLoadedFlag = True
                        frmMeasure.lstCharts.SelectedIndex = iMeas
                    End If
                Next iMeas
                'Load the custom measurement chart that was viewed and edited previously.
                If (bLoadedFlag = True) Then
                    If (CheckforMeasurementRecord() = True) Then
                        OpenMeasurementChart()
                        OpenOptionalMeasurementChart()
                        frmMeasure.txtChartName.Text = udtMeas.ChartName
                        bChartSaved = True
                    End If
                    frmMeasure.btnDone.Enabled = True
                    frmMain.sbChartName.Caption = "Chart: " & udtMeas.ChartName
                    frmMain.sbChartName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                End If
            End If
            'Set the measurement text boxes to use a period or comma as the decimal place background.
            For i = 1 To 12
                txtMeasure(i).ReplacePeriod = gbCommaSep
            Next i
            frmMeasure.txtShortLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtKneeLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtFloorLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtInseamLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtKneeDepth.ReplacePeriod = gbCommaSep
            frmMeasure.txtSideseamFloor.ReplacePeriod = gbCommaSep
            frmMeasure.txtUnderBust.ReplacePeriod = gbCommaSep
            frmMeasure.txtHighHipCir.ReplacePeriod = gbCommaSep
            frmMeasure.txtElbowLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtWristLength.ReplacePeriod = gbCommaSep
            'Optional measurements.
            frmMeasure.txtMeas1.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas2.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas3.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas4.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas5.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas6.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas7.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas8.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas9.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas10.ReplacePeriod = gbCommaSep
            '*****Debug
            If (gbReleaseMode = True) Then
            Else
                ' The conversion, database and test-save buttons are shown only when gbReleaseMode
                ' is False.
                frmMeasure.btnInCM.Visible = True
                frmMeasure.btnCmIn.Visible = True
                frmMeasure.btnUnits.Visible = True
                frmMeasure.btnDB.Visible = True
                frmMeasure.btnSave1.Visible = True
                frmMeasure.btnSave2.Visible = True
                frmMeasure.btnSave3.Visible = True
            End If
            '******
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub BodyTypeOption()
        'Purpose: Set the body type.
        '  Inputs: 0 if Standard, 1 if Petite, 2 if Children.
        ' Outputs: None.
        'Calls To: modMeasures.ClearChart, modMeasuresDB.LoadMeasurementChartListBox
        '   Calls From: frmMeasure.rgBodyType_SelectedIndexChanged
        Try
            ' Every branch reloads the chart list for the new body type, and ClearChart runs after
            ' whichever branch was taken.
            Select Case udtGlobal.BodyType
                Case BodyTypes.Standard
                    'Load the custom measurement charts.
                    LoadMeasurementChartListBox()
                    frmMeasure.lblAge.Visible = False
                    cmbAge.Visible = False
                    frmMeasure.fraBustFit.Visible = True
                    ' Here the bra fit frame and calc check boxes are set up for every module, not
                    ' only for the module list used when the form first loads.
                    frmMeasure.fraBraFit.Visible = True
                    frmMeasure.txtUnderBust.Enabled = True
                    SetCalcCheckBoxes()
                    LoadBraSizeCombo()
                Case BodyTypes.Petite
                    'Load the custom measurement charts.
                    LoadMeasurementChartListBox()
                    frmMeasure.lblAge.Visible = False
                    cmbAge.Visible = False
                    frmMeasure.fraBustFit.Visible = False
                    frmMeasure.fraBraFit.Visible = False
                    frmMeasure.txtUnderBust.Enabled = False
                Case BodyTypes.Children
                    'Load the custom measurement charts.
                    LoadMeasurementChartListBox()
                    frmMeasure.lblAge.Visible = True
                    cmbAge.Visible = True
                    frmMeasure.fraBustFit.Visible = False
                    frmMeasure.fraBraFit.Visible = False
                    frmMeasure.txtUnderBust.Enabled = False
            End Select
            'Clear the chart.
            ClearChart()
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub MeasureNewBtn(bChartSaved As Boolean)
        'Purpose: Start a new measurement chart for entering data.
        '  Inputs: bChartSaved as Boolean = True if the chart was saved, False if not.
        ' Outputs: None.
        'Calls To: CustomBox; modMeasuresOptional.ClearOptionalChart; modMeasuresOptional.SetDefaultMeasurementLabels; modMeasures.ClearChart
        '   Calls From: album.btnNew_Click
        '    Routines: 2
        ' Called by the New button.  Check to see if the existing chart has been
        ' saved and then clears the text box array of the calculated dimensions.
        Try
            ' With no chart loaded neither branch runs, so New leaves the form untouched.
            ' bChartSaved is ByVal and is not reset here.
            If (gbChartLoadedFlag = True And bChartSaved = False) Then
                'Chart has not been saved.
                sMsg = "The current measurement chart has not been saved.  Save the " & _
                    "measurement chart?"
                iResponse = CustomBox(sMsg, 2)
                ' Only response 1 clears the form. Any other answer keeps the unsaved chart on
                ' screen, and nothing is saved by this routine.
                If (iResponse = 1) Then
                    'Clear the measurement chart to start a new one.
                    ClearChart()
                    ClearOptionalChart()
                    If (udtGlobal.MeasLabelDefaults = True) Then SetDefaultMeasurementLabels()
                    rtfSummary.Document.Delete(rtfSummary.Document.Range)
                End If
            ElseIf (gbChartLoadedFlag = True And bChartSaved = True) Then
                'Chart saved; clear the measurement chart to start a new one.
                ClearChart()
                ClearOptionalChart()
                If (udtGlobal.MeasLabelDefaults = True) Then SetDefaultMeasurementLabels()
                rtfSummary.Document.Delete(rtfSummary.Document.Range)
            End If
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    '  Inputs: bChartSaved as reference Boolean = The measurement chart is saved; True or False
    ' Outputs: None.
    'Calls To: modMeasures.OpenMeasurementChart; modMeasuresOptional.<OpenOptionalMeasurementChart, SetDefaultMeasurementLabels>; CustomBox
    '   Calls From: album.btnOpen_Click
    '    Routines: 2
    ' Called by the Open button.  Opens the measurement chart from the database.
    'Check to see if only one measurement chart is selected at a time.  Then, obtain the
    'measurements from the database and display them on the form.
    Friend Sub MeasureOpenBtn(ByRef bChartSaved As Boolean)
        Try
            If (frmMeasure.lstCharts.SelectedItems.Count = 1) Then
                ' The open routines take no chart argument, so the selected name must be stored in
                ' udtMeas.ChartName before they run.
                udtMeas.ChartName = frmMeasure.lstCharts.SelectedItem.ToString
                'Open the chart.
                OpenMeasurementChart()
                OpenOptionalMeasurementChart()
                If (udtGlobal.MeasLabelDefaults = True) Then SetDefaultMeasurementLabels()
                ' Only bChartSaved is set here. gbChartLoadedFlag is not changed by this routine.
                bChartSaved = True
            ElseIf (frmMeasure.lstCharts.SelectedItems.Count > 1) Then
                'Multiple charts selected.
                sMsg = "Please select only one measurement chart from the list box."
                CustomBox(sMsg, 1)
            ElseIf (frmMeasure.lstCharts.SelectedItems.Count = 0) Then
                'No chart selected.
                sMsg = "Please select a measurement chart from the list box."
                CustomBox(sMsg, 1)
            End If
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub MeasureSaveBtn(ByRef bChartSaved As Boolean)
        'Purpose: Save and load the measurements in the text box array.
        '  Inputs: bChartSaved as reference Boolean = True if the measurement chart is saved, False if not saved.
        ' Outputs: None.
        'Calls To: modMeasures.<CheckForValidData, CheckForCalcMeasures, CreateMeasurements, GetMeasures>; modMeasuresDB.<CheckForMeasurementPhotos, CheckForMeasurementRecord, SaveMeasurementChart, UpdateMeasurementChart>; modMeasuresOptional.GetOptionalMeasures; modMeasuresOptionalDB.<CheckForOptionalMeasurementRecord, SaveOptionalMeasurementChart, UpdateOptionalMeasurementChart>; CustomBox
        '   Calls From: album.btnSave_Click
        '    Routines: 2
        ' Called by the Save button.  Stores the measurements in the database.
        'Make sure that a chart name has been entered.
        If (gbRetailMode = False) Then
            ' Evaluation mode stops the save before any form field is read. This check sits
            ' outside the Try.
            sMsg = "This program is running in evaluation mode.  Saving measurement charts has " & _
                "been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Try
            If (frmMeasure.txtChartName.Text = String.Empty) Then
                'No chart name was entered.
                sMsg = "Please enter a chart name."
                CustomBox(sMsg, 1)
                Exit Sub
            Else
                'Chart name was entered.
                udtMeas.ChartName = Trim(frmMeasure.txtChartName.Text)
                ' The chart name set here is the key for the record checks, photo names and
                ' document paths used below.
                udtMeas.DateEntered = CStr(Today)
            End If
            'Check for the data.
            If ((InstrCount(udtMeas.ChartName, "Sample") > 0) And gbReleaseMode = True) Then
                'Do not allow the sample chart to be edited or changed.
                sMsg = "The Sample Measurements chart cannot be changed."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            ' The calculated-measurement step runs only for the modules listed here. For any other
            ' module the save goes straight to the full data check below.
            Select Case udtGlobal.CameoModule
                Case CameoModules.BriroRia, CameoModules.CAMEO, CameoModules.VELSANIA, CameoModules.CameoW, CameoModules.CameoFit
                    If (CheckForValidData() = True) Then
                        'Valid data is present.
                        'Now, check for the calculated measurements.
                        If (CheckForCalcMeasures() = False) Then
                            'All of the calculated dimensions were entered.
                            CreateMeasurements()
                        End If
                    Else
                        'Check for the calculated measurements.
                        If (CheckForCalcMeasures() = False) Then
                            'All of the calculated dimensions were entered.
                            CreateMeasurements()
                        Else
                            'Both valid data and the calculated measurements are missing.
                            sMsg = "Uncheck the box next to the optional custom measurements that " & _
                                "you want the program to calculate."
                            iResponse = CustomBox(sMsg, 1)
                        End If
                    End If
            End Select
            ' This is checked a second time because CreateMeasurements may have just filled in the
            ' calculated boxes, so data that failed the first check can pass here. An existing
            ' record is updated. Photos are checked and the settings updated only when no record
            ' exists yet.
            If (CheckForValidData() = True) Then
                'Valid data is present.
                'Get the measurements.
                GetMeasures()
                'Get the optional measurements.
                GetOptionalMeasures()
                'Save the measurements to the database.
                'Check if the chart previously existed.
                If (CheckforMeasurementRecord() = True) Then
                    'Chart already exists.
                    UpdateMeasurementChart()
                Else
                    'Chart does not exist.
                    udtMeas.DateEntered = CStr(Today)
                    'Check for photo names.
                    If (udtMeas.Photo1 <> "" Or udtMeas.Photo2 <> "" Or udtMeas.Photo3 <> "") Then CheckForMeasurementPhotos(udtMeas.ChartName)
                    'Save the chart.
                    SaveMeasurementChart()
                    'Update the settings record.
                    UpdateSettings()
                    UpdateConfigSettings()
                End If
                'Check if the optional chart previously existed.
                If (CheckForOptionalMeasurementRecord() = True) Then
                    'Chart already exists.
                    UpdateOptionalMeasurementChart()
                Else
                    'Chart does not exist.
                    SaveOptionalMeasurementChart()
                End If
                'Clear the patterns if necessary.
                If (gsPrevFormLoadedFlag <> "frmMeasure") Then
                    'Clear any previously created pattern from the screen.
                    UnloadPrevFormLoaded()
                    gsPrevFormLoadedFlag = String.Empty
                End If
            Else
                'No valid data is present.
                sMsg = "A measurement must be entered in every text box."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            ' Units are recorded and both flags raised only after a successful save. Every Exit
            ' Sub above leaves them unchanged, so Done stays blocked until a save gets this far.
            udtMeas.Units = udtGlobal.iUnits
            bChartSaved = True
            gbChartLoadedFlag = True
            'Print the measurement chart.
            Dim sBodyType As String = GetBodyTypeName()
            ' The chart name becomes part of the file name. For example, chart "Smith" gives
            ' "<gsSystemPath>\Charts\<body type name>\Smith_Chart", to which .docx and .pdf are
            ' appended.
            Dim sPathDoc As String = gsSystemPath & "\Charts\" & sBodyType & "\" & udtMeas.ChartName & "_Chart"
            PrintMeasurementsRTF(sPathDoc & ".docx", False, True)
            rtfSummary.ExportToPdf(sPathDoc & ".pdf")
            sMsg = "Measurement chart has been saved."
            TimedDialog(sMsg, 2000)
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub MeasureDeleteBtn()
        'Purpose: Delete the measurement chart.
        '  Inputs: None.
        ' Outputs: None.
        'Calls To: CustomBox; modMeasures.ClearChart; modMeasuresDB.<CheckforMeasurementRecord, DeleteMeasurementRecord>; modMeasuresOptionalDB.DeleteOptionalMeasurementRecord; modMeasuresOptional.<ClearOptionalChart, SetDefaultMeasurementLabels>
        '   Calls From: album.btnDelete_Click
        '    Routines: 2
        ' Called by the Delete button.  Deletes the measurement chart from the database.
        'Check to see that one chart is selected at a time for deletion.
        If (gbRetailMode = False) Then
            sMsg = "This program is running in evaluation mode.  Deleting measurement charts has " & _
                "been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Try
            ' Exactly one selected item is required. Zero and several both get the same message.
            If (frmMeasure.lstCharts.SelectedItems.Count = 1) Then
                udtMeas.ChartName = frmMeasure.lstCharts.SelectedItem.ToString
                'Do not allow the sample measurement chart to be deleted.
                If (InstrCount(udtMeas.ChartName, "Sample") > 0) Then
                    sMsg = "The sample measurement chart cannot be deleted."
                    CustomBox(sMsg, 1)
                    Exit Sub
                End If
                sMsg = "Delete selected chart(s)?"
                iResponse = CustomBox(sMsg, 2)
                ' Only response 2 deletes. Any other answer leaves the chart in place.
                If (iResponse = 2) Then
                    ' The optional record is deleted, and the form cleared, only when the main
                    ' record exists.
                    If (CheckforMeasurementRecord() = True) Then
                        'Chart exists.  Delete classic and optional measurements.
                        DeleteMeasurementRecord()
                        DeleteOptionalMeasurementRecord()
                        ClearChart()
                        ClearOptionalChart()
                        If (udtGlobal.MeasLabelDefaults = True) Then SetDefaultMeasurementLabels()
                        rtfSummary.Document.Delete(rtfSummary.Document.Range)
                    End If
                End If
            Else
                'None or multiple charts selected to be deleted.
                sMsg = "Please select one chart to delete."
                CustomBox(sMsg, 1)
            End If
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub MeasurePrintBtn()
        'Purpose: Print the measurement chart, blank or with the measurement data.
        '  Inputs: None.
        ' Outputs: None.
        'Calls To: modPrintMeasures.PrintMeasurementsRTF; modPrintDocs.PrintRTFDocument
        '   Calls From: album.btnPrint_Click
        '    Routines: 2
        Try
            If (gbRetailMode = False) Then
                sMsg = "This program is running in evaluation mode.  Printing has been disabled."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            Dim sFileName As String
            If (frmMeasure.txtChartName.Text = String.Empty And frmMeasure.txtChartName.Text = String.Empty) Then
                'No measurements are loaded.  Print the blank measurement chart.
                sFileName = gsSystemPath & "\Contents\Summary\Blank_Chart.docx"
                PrintMeasurementsRTF(sFileName, True, True)
                ' The document is printed only if the file exists after PrintMeasurementsRTF, so a
                ' document that was not written is never sent to the printer.
                If (System.IO.File.Exists(sFileName) = True) Then PrintRTFDocument(True, ctrlPrintLink)
            Else
                'Print the summary chart with the measurement data in it.
                sFileName = gsSystemPath & "\Contents\Summary\Chart.docx"
                PrintMeasurementsRTF(sFileName, False, True)
                If (System.IO.File.Exists(sFileName) = True) Then PrintRTFDocument(True, ctrlPrintLink)
            End If
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub MeasureReportBtn()
        'Purpose: Edit the measurement chart using of Microsoft Word or Pages.
        '  Inputs: None.
        ' Outputs: None.
        'Calls To: CustomBox
        '   Calls From: album.btnLabel_Click
        '    Routines: 2
        Try
            Dim sFileName As String
            If (frmMeasure.txtChartName.Text = String.Empty) Then
                'No measurements are loaded.
                sMsg = "Edit blank measurement chart?"
                iResponse = CustomBox(sMsg, 2)
                ' Here response 1 cancels editing the blank chart.
                If (iResponse = 1) Then
                    Exit Sub
                End If
                gsReportName = "Blank_Chart"
                sFileName = gsSystemPath & "\Charts\" & gsReportName & ".docx"
                PrintMeasurementsRTF(sFileName, True, False)
            Else
                gsReportName = udtMeas.ChartName & "_Chart"
                sFileName = gsSystemPath & "\Charts\" & gsReportName & ".docx"
                PrintMeasurementsRTF(sFileName, False, False)
            End If
            gsReportDocLoad = sFileName
            ' The load and save paths are the same, so edits overwrite the generated document.
            gsReportDocSave = gsReportDocLoad
            gsFooter = udtMeas.ChartName
            ' The current form is kept as the previous one before gsFormFlag switches to
            ' frmReport. ShowForm takes no argument, so the flag must be set before the call.
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            gsFormFlag = "frmReport"
            ShowForm()
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub MeasureDoneBtn(bChartSaved As Boolean)
        'Purpose: Closes the measurement and optional form.
        '  Inputs: bChartSaved as Boolean = True if the chart was saved, False if not.
        ' Outputs: None.
        'Calls To: modStartUp.ShowForm
        '   Calls From: album.btnDone_Click
        '    Routines: 2
        ' Called by the Done button.
        Try
            'Make sure a chart is created or loaded before continuing.
            If (gbChartLoadedFlag = False Or bChartSaved = False) Then
                sMsg = "Please create and save a new chart or load an existing chart."
                CustomBox(sMsg, 1)
                frmMeasure.txtChartName.Focus()
                Exit Sub
            End If
            'Close the form and unload it
            If (gsFormFlag = String.Empty Or gsFormFlag = "frmMeasure") Then
                ' An empty flag, or the measure form itself, falls back to the welcome screen, so
                ' Done does not reopen this form.
                gsFormFlag = "frmWelcome"
            End If
            ShowForm()
            ' The form is disposed only after ShowForm has moved on to the next form.
            frmMeasure.Dispose()
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub MeasureOpenPhotoBtns(Sender As Object, sPhotoPath As String)
        'Purpose: Opens and displays the selected photo.
        '  Inputs: Sender as Object = one of the buttons that loads the photo; sPhotoPath as string = path to the photos.
        ' Outputs: None.
        'callsTo: modFilePaths.GetReportsFilePath; modPhotos.OpenMeasPhoto; modUtilties.GetSizeKB
        '   Called by: Photo buttons.
        ' Called by the Open Photo buttons.  Loads the selected photo into the photo box and into the frmMeasure.picPhoto<n> controls.
        Dim sSourceFile As String = sPhotoPath
        Dim sDestFile As String
        Dim sPhotoName As String
        Dim sPhoto_Path As String = ""
        Dim sPhoto_File As String = ""
        Try
            Call GetReportsFilePath("Chart", sPhoto_Path, sPhoto_File)                                  'callsTo: modFilePaths.GetReportsFilePath.
            ' The button Tag holds the photo number, compared against ePhotoNumber below. A Tag
            ' that CInt cannot convert throws and ends in GeneralError.
            Dim iPhotoNum As Integer = CInt(CType(Sender, DevExpress.XtraEditors.SimpleButton).Tag)
            'Select the file to be opened.
            frmMeasure.CD1.DefaultExt = ".png"
            frmMeasure.CD1.Filter = "PNG (*.png)|*.png|Bitmap (*.bmp)|*.bmp|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG"
            frmMeasure.CD1.AddExtension = True
            frmMeasure.CD1.FileName = String.Empty
            ' Cancelling the dialog changes nothing.
            If (frmMeasure.CD1.ShowDialog() = DialogResult.OK) Then
                'Open the photo and copy it to the Photos folder.
                sDestFile = frmMeasure.CD1.FileName
                ' The stored name always ends in .png, whatever format was picked. For example,
                ' chart "Smith" and photo 2 give "Smith_Photo2.png".
                sPhotoName = ".png"
                sPhoto_Path = udtMeas.ChartName & "_Photo" & iPhotoNum & sPhotoName
                Dim dPhotoSize As Double
                dPhotoSize = GetSizeKB(sDestFile)                                                       'callsTo: modUtilities.GetSizeKB.
                ' Files over 1100 KB, as GetSizeKB reports them, are rejected before any photo
                ' field or update flag changes.
                If (dPhotoSize > 1100) Then
                    'Photo size is greater than 1100 KB.  Cannot load the photo.
                    sMsg = "The file size for this image is " & CInt(dPhotoSize) & " KB.  This image file is too large." & vbCrLf & vbCrLf & _
                        "File sizes for images should be no larger than 1000 KB (10 MB) for best performance." & vbCrLf & vbCrLf & _
                        "Please see the article Editing Digital Photographs on the Home screen Article tab for how to resize (scale) " & _
                        "images."
                    CustomBox(sMsg, 1)
                    Exit Sub
                End If
                If (sDestFile <> String.Empty) Then
                    'Select the appropriate string variables for the destination file path for 
                    'the selected photo box.
                    Select Case iPhotoNum
                        Case ePhotoNumber.Photo1
                            udtMeas.Photo1 = sPhoto_Path        'Update the measure photo file name.
                        Case ePhotoNumber.Photo2
                            udtMeas.Photo2 = sPhoto_Path        'Update the measure photo file name.
                        Case ePhotoNumber.Photo3
                            udtMeas.Photo3 = sPhoto_Path        'Update the measure photo file name.
                    End Select
                    Call OpenMeasPhoto(iPhotoNum, sSourceFile, sPhoto_Path, sDestFile)      'Open the image and copy to the Photos folder.   callsTo: modPhotos.OpenMeasPhoto.
                    ' The update flag is raised only after OpenMeasPhoto has returned without
                    ' throwing.
                    gbUpdateMeasPhoto(iPhotoNum) = True
                End If
            End If
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub MeasureClearPhotoBtns(Sender As Object)
        'Purpose: Deletes the the selected photo.
        '  Inputs: Sender as Object = one of the buttons that clear the photo.
        ' Outputs: None.
        'Calls To: modUtilities.FileInUse
        '   Calls From: Photos button.
        ' Called by the Delete Photo button on the Add/Change Photo form.  Deletes the 
        ' selected photo.
        'Delete the selected photo.
        Dim sPhoto_Path As String = gsSystemPath & "\Charts\Photos\"
        Dim sPhoto_File As String = ""
        Dim sPhotoPath As String = ""
        Try
            sMsg = "This command cannot be undone. Clear photo?"
            iResponse = CustomBox(sMsg, 2)
            Call GetReportsFilePath("Chart", sPhotoPath, sPhoto_File)                                  'callsTo: modFilePaths.GetReportsFilePath.
            ' Only response 2 clears. The prompt is shown before the button Tag is read.
            If (iResponse = 2) Then
                Dim iPhoto As Integer = CInt(CType(Sender, DevExpress.XtraEditors.SimpleButton).Tag)
                Select Case iPhoto
                    Case ePhotoNumber.Photo1
                        frmMeasure.picPhoto1.Image = Nothing
                        ' The file is deleted only if it exists and FileInUse reports it free. The
                        ' photo name is cleared either way, so a file still in use stays on disk
                        ' with no reference to it.
                        If (System.IO.File.Exists(sPhoto_Path & udtMeas.Photo1) = True And FileInUse(sPhoto_Path & udtMeas.Photo1) = False) Then
                            Kill(sPhoto_Path & udtMeas.Photo1)
                        End If
                        udtMeas.Photo1 = String.Empty
                    Case ePhotoNumber.Photo2
                        frmMeasure.picPhoto2.Image = Nothing
                        If (System.IO.File.Exists(sPhoto_Path & udtMeas.Photo2) = True And FileInUse(sPhoto_Path & udtMeas.Photo2) = False) Then
                            Kill(sPhoto_Path & udtMeas.Photo2)
                        End If
                        udtMeas.Photo2 = String.Empty
                    Case ePhotoNumber.Photo3
                        frmMeasure.picPhoto3.Image = Nothing
                        If (System.IO.File.Exists(sPhoto_Path & udtMeas.Photo3) = True And FileInUse(sPhoto_Path & udtMeas.Photo3) = False) Then
                            Kill(sPhoto_Path & udtMeas.Photo3)
                        End If
                        udtMeas.Photo3 = String.Empty
                End Select
                ' picMeasPhoto is indexed by the same Tag number as the Select Case, so every
                ' photo button Tag must fall within its range.
                picMeasPhoto(iPhoto).Image = Nothing
                gbUpdateMeasPhoto(iPhoto) = True                    'Set the measure photo update flag to Yes.
            End If
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub MeasureUnitsBtn()
        'Purpose: Toggles the measurement chart form between inches (default) and cm.
        '  Inputs: None.
        ' Outputs: None.
        'Calls To: modMeasuresDB.LoadMeasurementChartListBox.
        '   Calls From: frmMeasure.btnUnits_Click.
        ' Called by the In/cm button.  Changes the units on the measurement form.
        'Measurement display and entry.
        If (udtGlobal.iUnits = 0) Then
            ' Only the unit flag, the factor and the button caption change. The values already in
            ' the text boxes are not converted here.
            udtGlobal.iUnits = 1        'Switch from inches to cm.
            udtGlobal.dUnits = 2.54
            frmMeasure.btnUnits.Text = "CM"
        Else
            udtGlobal.iUnits = 0        'Switch from cm to inches.
            udtGlobal.dUnits = 1
            frmMeasure.btnUnits.Text = "IN"
        End If
        ' The chart's units follow the global choice before the chart list is reloaded.
        udtMeas.Units = udtGlobal.iUnits
        LoadMeasurementChartListBox()
    End Sub
    Friend Sub MeasureDBBtn()
        'Purpose: Allows the selection of the database to load the measurement chart from.
        '  Inputs: None.
        ' Outputs: None.
        'Calls To: modLicenseNET.GetCodes, modSettings.LoadSettings, modMeasuresDB.LoadMeasurementChartListBox
        '   Calls From: frmMeasure.btnDB_Click.
        ' Called by the Change Database button.  Allows the selection of the database 
        ' to load the measurement chart from.
        Dim sPassword As String = ""
        Dim iCode As Integer
        ' The codes are fetched before the dialog so the password is ready when the connection
        ' string is built.
        GetCodes(sPassword, iCode)
        'Enter the path of the file.
        frmMeasure.CD1.DefaultExt = ".sdf"
        frmMeasure.CD1.Filter = "Databases (*.sdf)|*.sdf|Databases (*.db)|*.db"
        frmMeasure.CD1.AddExtension = True
        frmMeasure.CD1.FileName = String.Empty
        If (frmMeasure.CD1.ShowDialog() = DialogResult.OK) Then
            ' The connection string is replaced only on OK, so cancelling keeps the current
            ' database. Settings are reloaded from the new file before its chart list is.
            gsLibStylesData = "Data Source=" & frmMeasure.CD1.FileName & ";Password=" & sPassword & ";"
            LoadSettings()
            LoadMeasurementChartListBox()
        End If
    End Sub
    Friend Sub MeasureInCmBtn()
        'Purpose: Converts the measurement chart from inches to cm.
        '  Inputs: None.
        ' Outputs: None.
        ' Called by the inches to cm button. 
        'Main measurements.
        txtMeasure(1).Text = (RoundNum(CDbl(txtMeasure(1).Text) * 2.54)).ToString
        txtMeasure(4).Text = (RoundNum(CDbl(txtMeasure(4).Text) * 2.54)).ToString
        txtMeasure(2).Text = (RoundNum(CDbl(txtMeasure(2).Text) * 2.54)).ToString
        txtMeasure(9).Text = (RoundNum(CDbl(txtMeasure(9).Text) * 2.54)).ToString
        txtMeasure(3).Text = (RoundNum(CDbl(txtMeasure(3).Text) * 2.54)).ToString
        txtMeasure(5).Text = (RoundNum(CDbl(txtMeasure(5).Text) * 2.54)).ToString
        txtMeasure(6).Text = (RoundNum(CDbl(txtMeasure(6).Text) * 2.54)).ToString
        txtMeasure(7).Text = (RoundNum(CDbl(txtMeasure(7).Text) * 2.54)).ToString
        txtMeasure(8).Text = (RoundNum(CDbl(txtMeasure(8).Text) * 2.54)).ToString
        txtMeasure(10).Text = (RoundNum(CDbl(txtMeasure(10).Text) * 2.54)).ToString
        txtMeasure(11).Text = (RoundNum(CDbl(txtMeasure(11).Text) * 2.54)).ToString
        'Weight.
        If txtMeasure.GetUpperBound(0) >= 100 AndAlso txtMeasure(100) IsNot Nothing Then txtMeasure(100).Text = (CInt(CDbl(txtMeasure(100).Text) * 0.4535)).ToString
    End Sub
    Friend Sub MeasureCmInBtn()
        'Purpose: Converts the measurement chart from cm to inches.
        '  Inputs: None.
        ' Outputs: None.
        ' Called by the cm to inches button.
        'Main measurements.
        txtMeasure(1).Text = (RoundNum(CDbl(txtMeasure(1).Text) / 2.54)).ToString
        txtMeasure(2).Text = (RoundNum(CDbl(txtMeasure(2).Text) / 2.54)).ToString
        txtMeasure(4).Text = (RoundNum(CDbl(txtMeasure(4).Text) / 2.54)).ToString
        txtMeasure(9).Text = (RoundNum(CDbl(txtMeasure(9).Text) / 2.54)).ToString
        txtMeasure(3).Text = (RoundNum(CDbl(txtMeasure(3).Text) / 2.54)).ToString
        txtMeasure(5).Text = (RoundNum(CDbl(txtMeasure(5).Text) / 2.54)).ToString
        txtMeasure(6).Text = (RoundNum(CDbl(txtMeasure(6).Text) / 2.54)).ToString
        txtMeasure(7).Text = (RoundNum(CDbl(txtMeasure(7).Text) / 2.54)).ToString
        txtMeasure(8).Text = (RoundNum(CDbl(txtMeasure(8).Text) / 2.54)).ToString
        txtMeasure(10).Text = (RoundNum(CDbl(txtMeasure(10).Text) / 2.54)).ToString
        txtMeasure(11).Text = (RoundNum(CDbl(txtMeasure(11).Text) / 2.54)).ToString
        'Weight.
        If txtMeasure.GetUpperBound(0) >= 100 AndAlso txtMeasure(100) IsNot Nothing Then txtMeasure(100).Text = (CInt(CInt(txtMeasure(100).Text) * 2.2)).ToString
    End Sub
End Module
