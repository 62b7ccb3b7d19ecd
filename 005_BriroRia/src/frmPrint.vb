' Previews and prints a drafted pattern style on CAD views and shows a summary tab built on first
' use. Load sets shared global flags, rebuilds the pattern with CreatePatternFiles and then
' OpenStyle, optionally draws the print rectangle, zooms the views and loads garment images. The
' checkbox and color handlers repeat that rebuild order, then reapply the rectangle and the
' vertical flip. Back and Done dispose the form, set gsFormFlag for ShowForm and delete temporary
' files.
Imports DevExpress.XtraTab
Imports System.IO
Imports DevExpress.XtraBars

Public Class frmPrint
    ''' <summary>
    ''' Starts True so CheckedChanged handlers fired while Load sets chkSloper and chkSquare do
    ''' nothing; the Finally block in Load clears it.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' Set once summaries are displayed, so DisplaySummaries(1) runs at most once per form
    ''' instance; the summary button prints only when it is True.
    ''' </summary>
    Dim bSummaryLoaded As Boolean
    ''' <summary>
    ''' Set by the tab and summary-button handlers; nothing in this form reads it.
    ''' </summary>
    Dim bSummaryReviewed As Boolean
    ''' <summary>
    ''' A relative folder under the garment type name, resolved against the current directory by
    ''' GetFullPath.
    ''' </summary>
    Dim sImagePath As String

    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3
            bIsLoading = True
            giPrintSaveFlag = 0
            gbPrintImages = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadFormPrintArrays()
            ' A garment type of 0 is replaced with 1 before anything that depends on the type
            ' runs.
            If giGarmentType = 0 Then giGarmentType = 1
            gbTorsoFile = False
            gbCollarFile = False
            gbSleeveFile = False
            gbPocketFile = False
            gbLowerFile = False
            gbFacingFile = False

            'set text height
            CADAll.SetTextHeight(-1, udtText.TextHeight)
            CADTorso.SetTextHeight(-1, udtText.TextHeight)
            CADCollar.SetTextHeight(-1, udtText.TextHeight)
            CADSleeve.SetTextHeight(-1, udtText.TextHeight)
            CADLower.SetTextHeight(-1, udtText.TextHeight)
            CADPocket.SetTextHeight(-1, udtText.TextHeight)
            CADFacing.SetTextHeight(-1, udtText.TextHeight)

            'initialize control settings
            CADAll.SetConstructionPoint(False)
            CADAll.SetHandlePoint(False)
            CADAll.SetAutoFocus(False)
            CADAll.ShowScrollBars(False)
            CADAll.SetPreviewMode(True)

            chkSloper.Checked = udtGlobal.ShowSloper
            chkSquare.Checked = udtGlobal.PrintSquare

            'disable overlay when showing accessories
            Select Case giGarmentType
                Case GarmentTypeEnum.Jacket, GarmentTypeEnum.Accessory
                    chkSloper.Enabled = False
                    chkSloper.Checked = False
            End Select

            'create pattern file
            CreatePatternFiles()
            'display selected style
            OpenStyle()

            'display rectangle
            If udtGlobal.PrintSquare Then PrintRectangle()
            LoadDrawingSymbolFiles()

            frmMain.sbChartName.Caption = "Chart: " & udtMeas.ChartName

            'zoom all to fit screen
            CADAll.DelayZoomAllTool(100)
            CAD2.DelayZoomAllTool(100)
            CAD3.DelayZoomAllTool(100)

            sImagePath = GetGarmentTypeName(giGarmentType) & "\Images\"
            With udtStyle
                ' Each image loads only when its name is non-empty and the file exists; otherwise
                ' the picture box is left unchanged.
                If .FrontView <> String.Empty And File.Exists(sImagePath & .FrontView) Then
                    picFront.Load(System.IO.Path.GetFullPath(sImagePath & .FrontView))
                End If
                If .SideView <> String.Empty And File.Exists(sImagePath & .SideView) Then
                    picSide.Load(System.IO.Path.GetFullPath(sImagePath & .SideView))
                End If
                If .BackView <> String.Empty And File.Exists(sImagePath & .BackView) Then
                    picBack.Load(System.IO.Path.GetFullPath(sImagePath & .BackView))
                End If
            End With

            ' The swatch is looked up in the same garment-type image folder as the views.
            With udtLayout
                If .Swatch <> String.Empty And File.Exists(sImagePath & .Swatch) Then
                    picSwatch.Load(System.IO.Path.GetFullPath(sImagePath & .Swatch))
                End If
            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            bIsLoading = False
        End Try
    End Sub


    Private Sub frmPrint_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        CADAll.DelayZoomAllTool(100)
        CAD2.DelayZoomAllTool(100)
        CAD3.DelayZoomAllTool(100)
    End Sub


    Private Sub CADAll_SelectObjectEvent() Handles CADAll.SelectObjectEvent
        ' Lengths are read from a selection only when gbSaveClickedFlag is set.
        If gbSaveClickedFlag Then
            Call GetSelectedLengths()
        End If
    End Sub

    Private Sub tabAll_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        sImagePath = GetGarmentTypeName(giGarmentType) & "\Images\"
        gbPrintDoc = False
        Try
            ' The first tab needs no work.
            If e.Page Is tabAll.TabPages(0) Then
            ElseIf e.Page Is tabAll.TabPages(1) Then
                ' In retail mode the tech drawings are saved to temp files every time the summary
                ' tab is shown, even when summaries are already loaded.
                If gbRetailMode Then SaveTempTechDrawings()
                If Not bSummaryLoaded Then
                    If giGarmentType = GarmentTypeEnum.Accessory Then Call EnableAccessoriesForSummary()
                    DisplaySummaries(1)
                    bSummaryLoaded = True 'this slows load of this form, do not set value in load
                End If
                bSummaryReviewed = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub


    Private Sub btnPrintPatterns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPatterns.ItemClick
        Try
            ' Printing stops here unless gbRetailMode is set.
            If Not gbRetailMode Then
                sMsg = "This program is running in evaluation mode.  Printing has been disabled."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            ' Charts whose name InstrCount finds "Sample" in are refused only when gbReleaseMode
            ' is set.
            If InstrCount(udtMeas.ChartName, "Sample") > 0 And gbReleaseMode Then
                sMsg = "A sample measurement chart is currently loaded.  Patterns drafted from the sample measurements cannot be printed.  Please load another measurement chart."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            'TSD NA.0014A
            giPrintSaveFlag = 1

            ' Reminder 5 shows when mark reminders are on but marks are off; Cancel turns
            ' PrintMarks on, any other answer leaves it off.
            If udtReminders.PrintMarks And Not udtPrint.PrintMarks Then
                udtReminders.Reminder = 5
                iResponse = Reminders(2)
                If iResponse = vbCancel Then
                    Me.Cursor = Cursors.Default
                    udtPrint.PrintMarks = True
                End If
            End If
            ' The answer to the PDF reminder is stored but not used; PrintStyle runs either way.
            If udtReminders.PrintPDF Then
                udtReminders.Reminder = 6
                iResponse = Reminders(1)
            End If

            PrintStyle()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnPrintSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSummary.ItemClick
        Try
            ' Selecting page 1 raises SelectedPageChanged, which loads the summaries if needed
            ' before the check on the next lines.
            tabAll.SelectedTabPage = tabAll.TabPages(1)
            bSummaryReviewed = True
            If bSummaryLoaded Then PrintRTFDocument(True, ctrlPrintLink)
            giPrintSaveFlag = 0
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.ItemClick
        gbPrintStyle = False
        ' The form is disposed first, then the create-style form is chosen and shown, and temp
        ' files are deleted last.
        Me.Dispose()
        gsFormFlag = GetFormNameForCreateStyle()
        ShowForm()
        KillTempFiles()
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        ' Done returns to the welcome form and resets the garment type to None, unlike Back.
        Me.Dispose()
        UnloadPrevFormLoaded()
        gbPrintStyle = False
        gsFormFlag = "frmWelcome"
        giGarmentType = GarmentTypeEnum.None
        gbHideForm = False
        KillTempFiles()
        ShowForm()
    End Sub

    Private Sub chkSloper_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSloper.CheckedChanged
        ' Rebuilds the pattern with the new sloper setting, then reapplies the rectangle and, when
        ' chkFlip is checked, the flip.
        If Not bIsLoading Then
            udtGlobal.ShowSloper = chkSloper.Checked
            CreatePatternFiles()
            OpenStyle()
            If chkSquare.Checked Then PrintRectangle()
            'recall printing to flip immediately
            If chkFlip.Checked Then
                FlipVerticalForPrint()
            End If
        End If
    End Sub

    Private Sub chkFlip_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFlip.CheckedChanged
        ' FlipVerticalForPrint is called on every change, whether the box was checked or
        ' unchecked.
        If Not bIsLoading Then
            'recall printing to flip immediately
            FlipVerticalForPrint()
        End If
    End Sub

    Private Sub chkSquare_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSquare.CheckedChanged
        If Not bIsLoading Then
            ' Checking only draws the rectangle over the current pattern; unchecking rebuilds the
            ' pattern without it and reapplies the flip.
            If chkSquare.Checked Then
                PrintRectangle()
            Else
                CreatePatternFiles()
                OpenStyle()
                If chkFlip.Checked Then FlipVerticalForPrint()
            End If
        End If

    End Sub

    Private Sub btnFullColor_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFullColor.ItemClick
        ' Runs the same rebuild sequence as chkSloper, rereading the sloper checkbox into
        ' udtGlobal.ShowSloper.
        If Not bIsLoading Then
            udtGlobal.ShowSloper = chkSloper.Checked
            CreatePatternFiles()
            OpenStyle()
            If chkSquare.Checked Then PrintRectangle()
            If chkFlip.Checked Then FlipVerticalForPrint()
        End If
    End Sub
End Class
