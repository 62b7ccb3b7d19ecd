Imports System.IO
Imports DevExpress.XtraEditors

Module modSYSMeasuresForm

    ' MODULE: 	modSYSMeasuresForm
    '
    ' Description:  This module contains CAMEO Measurement Charts subroutines
    '               and functions.
    '
    ' Parameters:   None
    '
    ' Returns:      Nothing
    '
    ' Modification history:
    '
    ' Date      Reason
    ' 09/21/14  MTM-60 Revised Form_Load and Form_Closing to change size of form
    '                       after evaluation mode message.
    ' 01/09/15  MTM-161/172 Renamed fraFrame to fraBustFit and fraComfort to fraBraFit
    ' 01/25/17  MTM-334 Allow user to set default units
    ' 07/10/2021 Teams-8 Added btnInCM_Click and btnCmIn_Click to convert CAMEO measurements to In or CM.
    ' 03/04/2024 Converted this form from RichTextBox to the DevExpress RichEdit

    Private sMsg As String
    Private iResponse As Integer

    '##ModelId=1CDC882E00FE
    Friend Sub LoadMeasuresForm(ByRef bChartSaved As Boolean)

        ' SUB:          LoadMeasuresForm
        '
        ' Description:  This sub initializes and displays CAMEO Measurement Charts
        ' form.
        '
        ' Parameters: 	bChartSaved
        '
        ' Returns:      Nothing
        '
        ' Called by:    cLibrary.vb (udtLib_Name_Click)
        '
        ' Error handler: Yes

        Dim bChartExists As Boolean
        Dim sChartName As String
        Dim i As Integer

        Try

            ' Initialize form and form controls
            frmMeasure.cmbChartType.SelectedIndex = 0
            ' BodyType is used directly as the combo index, so it must lie within the combo's item
            ' range.
            frmMeasure.cmbBodyType.SelectedIndex = udtGlobal.BodyType
            frmMeasure.chkActive.Checked = udtShow.ShowAllCharts
            frmMeasure.chkChartActive.Checked = True
            udtMeas.ChartActive = True
            gbChartLoadedFlag = False
            frmMeasure.txtDate.Text = GetDate(Today.Date.ToString)

            Select Case udtGlobal.BodyType
                Case 1
                    frmMeasure.fraBustFit.Visible = False
                    frmMeasure.fraBraFit.Visible = False
                    frmMeasure.lblAge.Visible = False
                    frmMeasure.cmbAge.Visible = False
                    frmMeasure.txtUnderBust.Enabled = False
                Case 2
                    frmMeasure.fraBustFit.Visible = False
                    frmMeasure.fraBraFit.Visible = False
                    frmMeasure.cmbAge.Visible = True
                    frmMeasure.lblAge.Visible = True
                    frmMeasure.txtUnderBust.Enabled = False
                    LoadAgeCombo()
                Case Else
                    ' The bra-fit frame and calculation boxes are shown only for these modules.
                    ' Other modules leave the frame's visibility unchanged.
                    Select Case udtGlobal.CameoModule
                        Case 0, 2, 3, 7, 11
                            frmMeasure.fraBraFit.Visible = True
                            SetCalcCheckBoxes()
                    End Select
                    LoadBraSizeCombo()
                    frmMeasure.fraBustFit.Visible = True
                    frmMeasure.lblAge.Visible = False
                    frmMeasure.cmbAge.Visible = False
                    frmMeasure.txtUnderBust.Enabled = True
            End Select

            ' Check for load a chart
            If udtMeas.ChartName <> String.Empty Then
                ' Every item is compared, so if the name appears twice, the last match stays
                ' selected.
                For i = 0 To frmMeasure.lstCharts.Items.Count - 1
                    sChartName = frmMeasure.lstCharts.Items(i).ToString
                    If sChartName = udtMeas.ChartName Then
                        bChartExists = True
                        frmMeasure.lstCharts.SelectedIndex = i
                    End If
                Next

                If bChartExists Then

                    ' Check that chart exists
                    If CheckforMeasurementRecord() Then
                        ' The chart opens and is marked saved only when its record is found.
                        OpenMeasurementChart()
                        OpenOptionalMeasurementChart()
                        frmMeasure.txtChartName.Text = udtMeas.ChartName
                        bChartSaved = True
                    End If
                    ' Done is enabled whenever the name is in the list, even if the record is
                    ' missing.
                    frmMeasure.btnDone.Enabled = True

                End If
            End If

            ' Set replace Period procedure
            For i = 1 To 12
                ' ReplacePeriod follows gbCommaSep on txtMeasure 1 to 12 and on each named box
                ' below.
                txtMeasure(i).ReplacePeriod = gbCommaSep
            Next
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

            ' In release mode these buttons keep their designer visibility. Otherwise the unit,
            ' database and extra save buttons are shown.
            If gbReleaseMode Then

            Else

                frmMeasure.btnInCM.Visible = True
                frmMeasure.btnCmIn.Visible = True
                frmMeasure.btnUnits.Visible = True
                frmMeasure.btnDB.Visible = True

                frmMeasure.btnSave1.Visible = True
                frmMeasure.btnSave2.Visible = True
                frmMeasure.btnSave3.Visible = True

            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    '##ModelId=1CDC882F0008
    Friend Sub BodyTypeOption()

        ' SUB:          BodyTypeOption
        '
        ' Description:  This sub enables or disables the wrist and elbow labels,
        '               waist and hip scales, and calculation menu options
        '               based on body type chosen.
        '
        ' Parameters: 	None
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (cmbBodyType_SelectedIndexChanged)
        '
        ' Error handler: Yes
        '
        ' Modification history:
        '
        ' Date      Ticket      Reason
        ' 01/08/15     MTM-2    Added Tag to Group1 elements

        Try

            Select Case udtGlobal.BodyType
                ' Body type 0 shows the bra-fit frame without the CameoModule test used when the
                ' form loads.
                Case 0 ' Adult Female
                    LoadMeasurementChartListBox()
                    frmMeasure.lblAge.Visible = False
                    cmbAge.Visible = False
                    frmMeasure.fraBustFit.Visible = True
                    frmMeasure.fraBraFit.Visible = True
                    frmMeasure.txtUnderBust.Enabled = True
                    SetCalcCheckBoxes()
                    LoadBraSizeCombo()
                Case 1 ' Adult Male
                    LoadMeasurementChartListBox()
                    frmMeasure.lblAge.Visible = False
                    cmbAge.Visible = False
                    frmMeasure.fraBustFit.Visible = False
                    frmMeasure.fraBraFit.Visible = False
                    frmMeasure.txtUnderBust.Enabled = False
                Case 2 ' Child
                    LoadMeasurementChartListBox()
                    frmMeasure.lblAge.Visible = True
                    cmbAge.Visible = True
                    frmMeasure.fraBustFit.Visible = False
                    frmMeasure.fraBraFit.Visible = False
                    frmMeasure.txtUnderBust.Enabled = False
            End Select

            ' The chart is cleared for every body type, including values outside 0 to 2, which
            ' skip the list reload.
            ClearChart()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    '##ModelId=1CDC8830001E
    Friend Sub MeasureNewBtn(ByVal bChartSaved As Boolean)

        ' SUB:          MeasureNewBtn
        '
        ' Description:  When user clicks the New button, the Measurements
        ' Chart form is cleared for a new entry.
        '
        ' Parameters: 	bChartSaved
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnNew_Click)
        '
        ' Error handler: Yes

        Try

            ' Nothing is cleared while gbChartLoadedFlag is False.
            If gbChartLoadedFlag And Not bChartSaved Then
                sMsg = "The current measurement chart has not been saved.  Save the measurement chart?"
                iResponse = CustomBox(sMsg, 2)
                ' Only a response of 1 clears the form. Any other response keeps the unsaved chart
                ' on screen.
                If iResponse = 1 Then
                    ClearChart()
                    ClearOptionalChart()
                    If udtGlobal.MeasLabelDefaults Then SetDefaultMeasurementLabels()
                    rtfSummary.Document.Delete(rtfSummary.Document.Range)
                End If
            ElseIf gbChartLoadedFlag And bChartSaved Then
                ClearChart()
                ClearOptionalChart()
                If udtGlobal.MeasLabelDefaults Then SetDefaultMeasurementLabels()
                rtfSummary.Document.Delete(rtfSummary.Document.Range)
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    '##ModelId=1CDC88310028
    Friend Sub MeasureOpenBtn(ByRef bChartSaved As Boolean)

        ' SUB:          MeasureOpenBtn
        '
        ' Description:  This subroutine loads a measurement chart from the database
        ' and displays it on the CAMEO form.
        '
        ' Parameters: 	bChartSaved
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnOpen_Click)
        '
        ' Error handler: Yes

        Try

            ' Check measurement chart list box
            If frmMeasure.lstCharts.SelectedItems.Count = 1 Then

                ' Get chart to open
                udtMeas.ChartName = frmMeasure.lstCharts.SelectedItem.ToString

                ' Load Measurement Chart Information
                OpenMeasurementChart()
                ' The optional measurements are loaded for the same ChartName right after the main
                ' chart.
                OpenOptionalMeasurementChart()
                If udtGlobal.MeasLabelDefaults Then SetDefaultMeasurementLabels()
                ' bChartSaved is ByRef, so the caller's flag now marks the opened chart as saved.
                bChartSaved = True

            ElseIf frmMeasure.lstCharts.SelectedItems.Count > 1 Then

                sMsg = "Please select only one measurement chart from the list box."
                CustomBox(sMsg, 1)

            ElseIf frmMeasure.lstCharts.SelectedItems.Count = 0 Then

                sMsg = "Please select a measurement chart from the list box."
                CustomBox(sMsg, 1)

            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    '##ModelId=1CDC88310030
    Friend Sub MeasureSaveBtn(ByRef bChartSaved As Boolean)

        ' SUB:          MeasureSaveBtn
        '
        ' Description:  This sub saves the current measurement chart
        ' to the database.
        '
        ' Parameters: 	bChartSaved
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnSave_Click)
        '
        ' Error handler: Yes
        '
        ' Modification history:
        '
        ' Date      Ticket      Reason
        ' 11/03/11              To make form size larger on notebook PCs.
        ' 09/21/14  MTM-60      Revised Form_Load and Form_Closing to change size of form
        '                           after evaluation mode message.
        ' 05/18/16  MTM-313     Added constant for Iris

        If gbRetailMode = False Then

            sMsg = "This program is running in evaluation mode.  Saving measurement charts has been disabled."
            CustomBox(sMsg, 1)

        Else

            Try

                ' Check that chart name entered
                If Trim(frmMeasure.txtChartName.Text) = String.Empty Then
                    sMsg = "Please enter a chart name."
                    CustomBox(sMsg, 1)
                    Exit Sub
                Else
                    ' Save chart name
                    udtMeas.ChartName = Trim(frmMeasure.txtChartName.Text)
                    udtMeas.DateEntered = CStr(Today)

                    ' To save sample measurements.
                    If InstrCount(udtMeas.ChartName, "Sample") > 0 And gbReleaseMode Then
                        ' Any chart name containing Sample is refused here, but only in release
                        ' mode.
                        sMsg = "The Sample Measurements chart cannot be changed."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If
                End If

                ' For modules 0, 2, 3, 7 and 11, CreateMeasurements runs only when
                ' CheckForCalcMeasures is False. If the data is incomplete and calculation boxes
                ' are checked, the user is asked to uncheck them, and the save still goes on to
                ' the check below. Other modules skip this step.
                Select Case udtGlobal.CameoModule
                    Case 0, 2, 3, 7, 11
                        If CheckForValidData() Then
                            If CheckForCalcMeasures() = False Then
                                CreateMeasurements()
                            End If
                        Else
                            If CheckForCalcMeasures() = False Then
                                CreateMeasurements()
                            Else
                                sMsg = "Uncheck the box next to the optional custom measurements that you want the program to calculate."
                                iResponse = CustomBox(sMsg, 1)
                            End If
                        End If
                End Select

                ' Validity is checked again after the calculation step, so it sees anything
                ' CreateMeasurements wrote. A failure here stops before any record is written.
                If Not CheckForValidData() Then
                    sMsg = "A measurement must be entered in every text box."
                    CustomBox(sMsg, 1)
                    Exit Sub
                End If

                ' Save measurements
                GetMeasures()
                GetOptionalMeasures()

                ' Check for previous chart version
                If CheckforMeasurementRecord() Then
                    ' An existing chart is updated in place. Only a new chart has its photos
                    ' checked and goes through SaveMeasurementChart and UpdateSettings.
                    UpdateMeasurementChart()
                Else
                    ' Save initial date
                    udtMeas.DateEntered = CStr(Today)
                    ' Photos are checked only when at least one photo name is set.
                    If udtMeas.Photo1 <> "" Or udtMeas.Photo2 <> "" Or udtMeas.Photo3 <> "" Then CheckForMeasurementPhotos(udtMeas.ChartName)
                    SaveMeasurementChart()
                    UpdateSettings()
                End If

                ' The optional record has its own existence test, separate from the main record.
                If CheckForOptionalMeasurementRecord() Then
                    UpdateOptionalMeasurementChart()
                Else
                    SaveOptionalMeasurementChart()
                End If

                ' Save units
                udtMeas.Units = udtGlobal.iUnits

                ' Set chart save flag to true
                bChartSaved = True
                ' From here on, New treats the form as a loaded and saved chart.
                gbChartLoadedFlag = True

                'Save PDF
                Dim sReportPath As String = gsSystemPath & "\Charts\" & udtMeas.ChartName & "_Chart"

                ' The chart name becomes part of a file name under Charts, so it must be valid in
                ' a Windows path. The .docx is written first and the PDF is exported from
                ' rtfSummary afterwards. gsReportName is left pointing at the PDF.
                PrintMeasurementsRTF(sReportPath & ".docx", False, True)
                gsReportName = sReportPath & ".pdf"
                rtfSummary.ExportToPdf(gsReportName)

                ' Notify user chart has been saved
                sMsg = "Chart has been saved."
                TimedDialog(sMsg, 2000)

            Catch ex As Exception
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(strProcName, ex)
            End Try

        End If

    End Sub

    '##ModelId=1CDC88310032
    Friend Sub MeasureDeleteBtn()

        ' SUB:          MeasureDeleteBtn
        '
        ' Description:  This sub deletes a measurement chart from the database.
        '
        ' Parameters: 	None
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnDelete_Click)
        '
        ' Error handler: Yes
        '
        ' Modification history:
        '
        ' Date      Reason
        ' 05/18/16  MTM-311 Added code to prevent user from deleting the Sample Measurements chart.

        Dim sChartName As String

        If gbRetailMode = False Then

            sMsg = "This program is running in evaluation mode.  Deleting measurement charts has been disabled."
            CustomBox(sMsg, 1)

        Else

            Try

                ' Check measurement chart list box
                If frmMeasure.lstCharts.SelectedItems.Count = 1 Then

                    ' Get chart to delete
                    sChartName = frmMeasure.lstCharts.SelectedItem.ToString
                    ' ChartName is set before the sample check and the prompt, so it keeps the
                    ' selected name even when either of them stops the delete.
                    udtMeas.ChartName = sChartName

                    ' Check that it is not the Sample Measurement Chart
                    If InstrCount(udtMeas.ChartName, "Sample") > 0 Then
                        ' Names containing Sample are refused in every mode here.
                        sMsg = "The sample measurement chart cannot be deleted."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                    ' Delete chart
                    sMsg = "Delete selected chart(s)?"
                    iResponse = CustomBox(sMsg, 2)
                    ' Here a response of 2 confirms. Nothing is deleted when the main record is
                    ' missing, even if an optional record exists.
                    If iResponse = 2 Then
                        If (CheckforMeasurementRecord()) Then
                            DeleteMeasurementRecord()
                            DeleteOptionalMeasurementRecord()
                            ClearChart()
                            ClearOptionalChart()
                            If udtGlobal.MeasLabelDefaults Then SetDefaultMeasurementLabels()
                            rtfSummary.Document.Delete(rtfSummary.Document.Range)
                        End If
                    End If

                Else

                    ' Notify user to select chart
                    sMsg = "Please select one chart to delete."
                    CustomBox(sMsg, 1)

                End If

            Catch ex As Exception
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(strProcName, ex)
            End Try

        End If

    End Sub

    '##ModelId=1CDC88310046
    Friend Sub MeasurePrintBtn()

        ' SUB:          MeasurePrintBtn
        '
        ' Description:  This sub prints a measurement form.  If a blank
        ' form is to be printed, then blank values are shown in the measurement
        ' labels.
        '
        ' Parameters: 	None
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnPrint_Click)
        '
        ' Error handler: Yes

        Try

            If gbRetailMode = False Then

                sMsg = "This program is running in evaluation mode.  Printing has been disabled."
                CustomBox(sMsg, 1)

            Else

                Dim sDocPath As String
                ' An empty chart name prints the blank template. Otherwise the current chart is
                ' written to Chart.docx.
                If frmMeasure.txtChartName.Text = String.Empty And frmMeasure.txtChartName.Text = String.Empty Then

                    sDocPath = gsSystemPath & "\Contents\Summary\Blank_Chart.docx"
                    PrintMeasurementsRTF(sDocPath, True, True)
                    ' Printing happens only if the document file exists after
                    ' PrintMeasurementsRTF.
                    If File.Exists(sDocPath) Then PrintRTFDocument(True, ctrlPrintLink)

                Else

                    sDocPath = gsSystemPath & "\Contents\Summary\Chart.docx"
                    PrintMeasurementsRTF(sDocPath, False, True)
                    If File.Exists(sDocPath) Then PrintRTFDocument(True, ctrlPrintLink)

                End If

            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    '##ModelId=1CDC88310068
    Friend Sub MeasureReportBtn()

        ' SUB:          MeasureReportBtn
        '
        ' Description:  This sub creates a report
        ' for customer sizing.
        '
        ' Parameters: 	None
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnReport_Click)
        '
        ' Error handler: Yes

        Try

            If gbRetailMode Then

                Dim sDocPath As String
                If frmMeasure.txtChartName.Text = String.Empty Then

                    sMsg = "Edit blank measurement chart?"
                    iResponse = CustomBox(sMsg, 2)
                    ' A response of 1 cancels and leaves the measurement form open.
                    If iResponse = 1 Then
                        Exit Sub
                    Else
                        gsReportName = "Blank_Chart"

                        ' Blank measurement form path
                        sDocPath = gsSystemPath & "\Charts\" & gsReportName & ".docx"

                        PrintMeasurementsRTF(sDocPath, True, False)
                    End If
                Else

                    gsReportName = udtMeas.ChartName & "_Chart"

                    ' Measurement form path
                    sDocPath = gsSystemPath & "\Charts\" & gsReportName & ".docx"

                    PrintMeasurementsRTF(sDocPath, False, False)
                End If
                ' The report screen receives its document only through these globals, which are
                ' set before this form is disposed.
                gsReportDocLoad = sDocPath
                gsReportDocSave = gsReportDocLoad
                gsFooter = udtMeas.ChartName

            End If

            ' Outside retail mode no document is prepared. The form is still closed, and the
            ' report screen is shown with the report globals as they were.
            frmMeasure.Dispose()

            ' Show the Report Preview Screen
            gsFormFlag = "frmReport"
            ShowForm()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    '##ModelId=1CDC8831006C
    Friend Sub MeasureDoneBtn(ByVal bChartSaved As Boolean)

        ' SUB:          MeasureDoneBtn
        '
        ' Description:  This sub closes the Measurements Chart and
        '               shows the Main screen.
        '
        ' Parameters: 	bChartSaved
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnDone_Click)
        '
        ' Error handler: Yes

        Try

            gsFormFlag = "frmWelcome"
            ShowForm()

            frmMeasure.Dispose()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    '##ModelId=1CDC8831003F
    Friend Sub MeasureOpenPhotoBtns(ByVal Sender As Object, ByVal sPhotoPath As String)

        ' SUB:          MeasureOpenPhotoBtns
        '
        ' Description:  This subroutine loads a photo of a sizing chart
        '               and displays it on the form.  If the user cancels, the old image
        '               will remain.
        '
        ' Parameters: 	Sender - Photo button
        '               sPhotoPath - Photograph path and name from database
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnOpenPhoto1_Click, btnOpenPhoto2_Click, btnOpenPhoto3_Click)
        '
        ' Error handler: Yes

        Dim sNewPhotoPath As String
        Dim sExt As String
        Dim sPhotoName As String
        Dim sLoadPhoto As String = sPhotoPath
        Dim sReportPath As String
        sReportPath = ""
        Dim dPhotoSize As Double

        Try

            ' Get file report path
            GetReportsFilePath("Chart", udtFilePaths.ReportCurrPath, sReportPath)

            ' Get form photo index
            Dim iPhoto As Integer
            ' The button Tag must hold a number. A non-numeric Tag throws and reaches the handler
            ' below. A number other than 1, 2 or 3 skips the name assignment but still reaches
            ' OpenMeasPhoto.
            iPhoto = CInt(CType(Sender, SimpleButton).Tag)

            ' Allow user to select a photograph
            frmMeasure.CD1.DefaultExt = ".png"
            frmMeasure.CD1.Filter = "PNG (*.png)|*.png|Bitmap (*.bmp)|*.bmp|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG"
            frmMeasure.CD1.AddExtension = True
            frmMeasure.CD1.FileName = String.Empty
            ' Cancelling the dialog leaves the current photo and the stored names as they are.
            If frmMeasure.CD1.ShowDialog() = DialogResult.OK Then
                ' If user selects a photo, clear current photo and open the selected photo
                sNewPhotoPath = frmMeasure.CD1.FileName
                sExt = ".png"
                ' The stored name always ends in .png, whatever format was picked. It is built
                ' from the chart name, so with no name yet it is just _Photo2.png for the second
                ' slot.
                sPhotoName = udtMeas.ChartName & "_Photo" & iPhoto & sExt
                dPhotoSize = GetSizeKB(sNewPhotoPath)
                ' The cut-off is 1100 KB. A 1050 KB file is accepted, while a 1200 KB file is
                ' refused and the current photo stays.
                If dPhotoSize > 1100 Then
                    sMsg = "The file size for this image is " & CInt(dPhotoSize) & " KB."
                    sMsg &= "  This image file is too large." & vbCrLf & vbCrLf
                    sMsg &= "File sizes for images should be no larger than 1000 KB (1 MB) for best performance." & vbCrLf & vbCrLf
                    sMsg &= "Please see the article Editing Digital Photographs on the Home screen Article tab for how to resize (scale) images."
                    CustomBox(sMsg, 1)
                    Exit Sub
                End If
                If sNewPhotoPath <> String.Empty Then
                    Select Case iPhoto
                        Case 1
                            udtMeas.Photo1 = sPhotoName
                        Case 2
                            udtMeas.Photo2 = sPhotoName
                        Case 3
                            udtMeas.Photo3 = sPhotoName
                    End Select
                    ' sLoadPhoto still holds the path passed in, so OpenMeasPhoto receives both
                    ' the old and the new file.
                    OpenMeasPhoto(iPhoto, sLoadPhoto, sPhotoName, sNewPhotoPath)
                    gbUpdateMeasPhoto(iPhoto) = True
                End If
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    '##ModelId=1CDC8831006A
    Friend Sub MeasureClearPhotoBtns(ByVal Sender As Object)

        ' SUB:          MeasureClearPhotoBtns
        '
        ' Description:  This subroutine clears a drawing of a sizing chart.
        '
        ' Parameters: 	Sender - Clear photo button
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnClearPhoto1_Click, btnClearPhoto2_Click, btnClearPhoto3_Click)
        '
        ' Error handler: Yes

        Dim sPhotoPath As String = gsSystemPath & "\Charts\Photos\"
        Dim sReportPath As String = ""
        Try
            sMsg = "This command cannot be undone. Clear photo?"
            ' Here a response of 2 confirms the clear.
            iResponse = CustomBox(sMsg, 2)

            ' Get file report path
            GetReportsFilePath("Chart", udtFilePaths.ReportCurrPath, sReportPath)

            If iResponse = 2 Then

                ' Get form photo index
                Dim iPhoto As Integer
                iPhoto = CInt(CType(Sender, SimpleButton).Tag)

                ' Clear the selected photo and delete its file
                Select Case iPhoto
                    Case 1
                        frmMeasure.picPhoto1.Image = Nothing
                        ' The file is deleted only when it exists and is not in use. Either way
                        ' the stored name is cleared below, so a file that could not be deleted is
                        ' no longer referenced. With an empty name the path is the Photos folder
                        ' itself, which File.Exists reports as False.
                        If System.IO.File.Exists(sPhotoPath & udtMeas.Photo1) And Not FileInUse(sPhotoPath & udtMeas.Photo1) Then _
                            Kill(sPhotoPath & udtMeas.Photo1)
                        udtMeas.Photo1 = String.Empty
                    Case 2
                        frmMeasure.picPhoto2.Image = Nothing
                        If System.IO.File.Exists(sPhotoPath & udtMeas.Photo2) And Not FileInUse(sPhotoPath & udtMeas.Photo2) Then _
                            Kill(sPhotoPath & udtMeas.Photo2)
                        udtMeas.Photo2 = String.Empty
                    Case 3
                        frmMeasure.picPhoto3.Image = Nothing
                        If System.IO.File.Exists(sPhotoPath & udtMeas.Photo3) And Not FileInUse(sPhotoPath & udtMeas.Photo3) Then _
                            Kill(sPhotoPath & udtMeas.Photo3)
                        udtMeas.Photo3 = String.Empty
                End Select
                ' Both the form's picture box and the picMeasPhoto entry for this slot are
                ' cleared.
                picMeasPhoto(iPhoto).Image = Nothing
                gbUpdateMeasPhoto(iPhoto) = True
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    '##ModelId=1CDC8831006E
    Friend Sub MeasureUnitsBtn()

        ' SUB:          MeasureUnitsBtn
        '
        ' Description:  This sub toggles the units on the Measurement Chart
        '               when a user clicks the center button on the toolbar.
        '
        ' Parameters:   None
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnUnits_Click)
        '
        ' Error handler: None
        '
        ' Modification history:
        '
        ' Date      Ticket      Reason
        ' 01/25/17  MTM-334     Save default units so that they are maintained across sessions. 

        If udtGlobal.iUnits = 0 Then
            ' iUnits and dUnits are always set as a pair: 1 with 2.5 for CM, and 0 with 1 for IN.
            ' Only these settings change here; the values in the text boxes stay as they are.
            udtGlobal.iUnits = 1
            udtGlobal.dUnits = 2.5
            frmMeasure.btnUnits.Text = "CM"
        Else
            udtGlobal.iUnits = 0
            udtGlobal.dUnits = 1
            frmMeasure.btnUnits.Text = "IN"
        End If

        ' Save units
        udtMeas.Units = udtGlobal.iUnits

        ' There is no error handler in this sub, so a failure while refilling the list reaches the
        ' caller.
        LoadMeasurementChartListBox()

    End Sub

    '##ModelId=1CDC8831006F
    Friend Sub MeasureDBBtn()

        ' SUB:          MeasureDBBtn
        '
        ' Description:  Show the user an open file dialog to pick the SQL SE library database they want to use.
        '
        ' Parameters:   None
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnDB_Click)
        '
        ' Error handler: None

        Dim sPassword As String = ""
        Dim iVersion As Integer
        GetCodes(sPassword, iVersion)

        ' The password comes from GetCodes and is joined with the chosen path into the SQL Server
        ' Compact connection string.
        frmMeasure.CD1.DefaultExt = ".sdf"
        frmMeasure.CD1.Filter = "Databases (*.sdf)|*.sdf|Databases (*.db)|*.db"
        frmMeasure.CD1.AddExtension = True
        frmMeasure.CD1.FileName = String.Empty
        ' Cancelling the dialog leaves the current connection string unchanged.
        If frmMeasure.CD1.ShowDialog() = DialogResult.OK Then
            gsLibStylesData = "Data Source=" &
                        frmMeasure.CD1.FileName & ";" &
                        "Password=" & sPassword & ";"
            ' Settings are reloaded from the newly chosen database before the chart list is
            ' refilled from it.
            LoadSettings()
            LoadMeasurementChartListBox()
        End If
    End Sub

    '##ModelId=1CDC8831007A
    Friend Sub MeasureInCmBtn()

        ' SUB:          MeasureInCmBtn
        '
        ' Description:  This sub converts frmMeasure values from inches to
        '               centimeters.
        '
        ' Parameters: 	None
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnInCm_Click)
        '
        ' Error handler: None
        '
        ' Modification history:
        '
        ' Date      Ticket      Reason
        ' 01/02/15  MTM-18      Only exclude the Age textbox when converting from inch to cm.

        txtMeasure(1).Text = Math.Round(CDbl(txtMeasure(1).Text) * 2.54, 2).ToString
        txtMeasure(20).Text = Math.Round(CDbl(txtMeasure(20).Text) * 2.54, 2).ToString
        txtMeasure(2).Text = Math.Round(CDbl(txtMeasure(2).Text) * 2.54, 2).ToString
        txtMeasure(21).Text = Math.Round(CDbl(txtMeasure(21).Text) * 2.54, 2).ToString
        txtMeasure(3).Text = Math.Round(CDbl(txtMeasure(3).Text) * 2.54, 2).ToString
        txtMeasure(5).Text = Math.Round(CDbl(txtMeasure(5).Text) * 2.54, 2).ToString
        txtMeasure(6).Text = Math.Round(CDbl(txtMeasure(6).Text) * 2.54, 2).ToString
        txtMeasure(7).Text = Math.Round(CDbl(txtMeasure(7).Text) * 2.54, 2).ToString
        txtMeasure(8).Text = Math.Round(CDbl(txtMeasure(8).Text) * 2.54, 2).ToString
        txtMeasure(10).Text = Math.Round(CDbl(txtMeasure(10).Text) * 2.54, 2).ToString
        txtMeasure(11).Text = Math.Round(CDbl(txtMeasure(11).Text) * 2.54, 2).ToString
        ' This box is not scaled by 2.54. It is multiplied by 0.4535 and cut to a whole number
        ' with CInt, which rounds halves to even: 150 becomes 68 (150 × 0.4535 = 68.025).
        txtMeasure(23).Text = CInt(CDbl(txtMeasure(23).Text) * 0.4535).ToString

    End Sub

    '##ModelId=1CDC8831007C
    Friend Sub MeasureCmInBtn()

        ' SUB:          MeasureCmInBtn
        '
        ' Description:  This sub converts frmMeasure values from centimeters to
        '               inches.
        '
        ' Parameters: 	None
        '
        ' Returns:      Nothing
        '
        ' Called by:    frmMeasure.vb (btnCmIn_Click)
        '
        ' Error handler: None

        txtMeasure(1).Text = Math.Round(CDbl(txtMeasure(1).Text) / 2.54, 2).ToString
        txtMeasure(2).Text = Math.Round(CDbl(txtMeasure(2).Text) / 2.54, 2).ToString
        txtMeasure(20).Text = Math.Round(CDbl(txtMeasure(20).Text) / 2.54, 2).ToString
        txtMeasure(21).Text = Math.Round(CDbl(txtMeasure(21).Text) / 2.54, 2).ToString
        txtMeasure(3).Text = Math.Round(CDbl(txtMeasure(3).Text) / 2.54, 2).ToString
        txtMeasure(5).Text = Math.Round(CDbl(txtMeasure(5).Text) / 2.54, 2).ToString
        txtMeasure(6).Text = Math.Round(CDbl(txtMeasure(6).Text) / 2.54, 2).ToString
        txtMeasure(7).Text = Math.Round(CDbl(txtMeasure(7).Text) / 2.54, 2).ToString
        txtMeasure(8).Text = Math.Round(CDbl(txtMeasure(8).Text) / 2.54, 2).ToString
        txtMeasure(10).Text = Math.Round(CDbl(txtMeasure(10).Text) / 2.54, 2).ToString
        txtMeasure(11).Text = Math.Round(CDbl(txtMeasure(11).Text) / 2.54, 2).ToString
        ' The text is read with CDbl, so any decimals are kept.
        ' It is then multiplied by 2.2 and kept whole: 68 becomes 150 (149.6 rounded).
        txtMeasure(23).Text = CInt(CDbl(txtMeasure(23).Text) * 2.2).ToString

    End Sub

End Module
