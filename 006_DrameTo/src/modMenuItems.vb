' Routes toolbar button keys to actions: page buttons swap the current form, save and print open
' their forms after checks, and view buttons toggle the overlay, zoom, enter full screen or open
' helper dialogs. Every page change follows one pattern: record the outgoing form name, unload the
' form, put the new name in gsFormFlag, then call ShowForm. Three private fields hold message text
' and dialog results between statements. Any exception is passed with the method name to
' GeneralError rather than thrown to the caller.
Option Explicit On

Module modMenuItems
    Private iResponse As Integer
    Private sMsg As String
    Private sMsg1 As String
    ''' <summary>
    ''' Dispatches on the exact button key; a key that matches no case does nothing.
    ''' </summary>
    Friend Sub GarmentToolbars(sButton As String)
        Try
            Select Case sButton
                Case "tbHome" 'Welcome Screen
                    ' The outgoing name is copied before UnloadPrevFormLoaded runs and before
                    ' gsFormFlag is overwritten; otherwise the previous form name would be lost.
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmWelcome"
                    ShowForm()
                Case "tbCharts" 'Measurements
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmMeasure"
                    ShowForm()
                Case "tbDefaults"
                    Application.DoEvents()
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmDefaults"
                    ShowForm()
                Case "tbSave"
                    ' Saving is blocked unless gbRetailMode is True. In that case the cursor is
                    ' restored and the method returns before any form changes.
                    If gbRetailMode = False Then
                        sMsg = "This program is running in evaluation mode.  Saving patterns has been disabled."
                        CustomBox(sMsg, 1)
                        frmMain.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    Try
                        ' Garment type 9 skips the sleeve requirement; every other type must pass
                        ' CheckForSleeve before the save form opens.
                        If giGarmentType = 9 Then
                            HideForm()
                            gsPrevFormLoadedFlag = gsFormFlag
                            ' One of the three style-mode flags is set True and the other two
                            ' False, so the next form can tell save from open from print.
                            gbSaveStyle = True
                            gbOpenStyle = False
                            gbPrintStyle = False
                            gsFormFlag = "frmSave"
                            ShowForm()
                        Else
                            If CheckForSleeve() = True Then
                                HideForm()
                                gsPrevFormLoadedFlag = gsFormFlag
                                gbSaveStyle = True
                                gbOpenStyle = False
                                gbPrintStyle = False
                                gsFormFlag = "frmSave"
                                ShowForm()
                            Else
                                sMsg1 = "The style of sleeve determines the size and shape of the armhole. You must choose a sleeve for this style prior to saving the style."
                                iResponse = CustomBox(sMsg1, 1)
                            End If
                        End If
                    Catch ex As Exception
                        Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                        GeneralError(sMethodName, ex)
                    End Try
                Case "tbPrint"
                    Dim lX2, lY2 As Long
                    Dim FileName As String = ""
                    Try

                        Application.DoEvents()
                        If giGarmentType <> 9 Then
                            If CheckForSleeve() = False Then
                                sMsg1 = "The style of sleeve determines the size and shape of the armhole. You must choose a sleeve for this style prior to printing the style."
                                iResponse = CustomBox(sMsg1, 1)
                                Exit Sub
                            End If
                        End If

                        ' udtImagePath.Temp is concatenated with no separator, so it must end in
                        ' one for the file to land inside that folder.
                        FileName = udtImagePath.Temp & "Temp_Front.png"

                        ' A file that is still in use is left as it is, so the print form may show
                        ' an image from an earlier run.
                        If Not FileInUse(FileName) Then
                            CAD2.SaveBitmap(FileName, lX2, lY2)
                        End If

                        ' Type 9 gets only the front image; every other type also gets
                        ' Temp_Back.png.
                        If giGarmentType <> 9 Then
                            FileName = udtImagePath.Temp & "Temp_Back.png"
                            If Not FileInUse(FileName) Then
                                CAD3.SaveBitmap(FileName, lX2, lY2)
                            End If
                        End If

                        HideForm()
                        gsPrevFormLoadedFlag = gsFormFlag
                        gbPrintStyle = True
                        gbSaveStyle = False
                        gbOpenStyle = False
                        gsFormFlag = "frmStyleName"
                        ShowForm()
                    Catch ex As Exception

                        Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                        GeneralError(sMethodName, ex)
                    End Try
                Case "tbSloper"
                    udtGlobal.ShowSloper = Not udtGlobal.ShowSloper
                    ' The caption names the next action: once the overlay is hidden the button
                    ' reads Show Overlay, and once it is shown the button reads Hide Overlay.
                    If udtGlobal.ShowSloper = False Then
                        tbSloper.Caption = "Show Overlay"
                        tbSloper.Glyph = My.Resources.ShowSloper
                    ElseIf udtGlobal.ShowSloper = True Then
                        tbSloper.Caption = "Hide Overlay"
                        tbSloper.Glyph = My.Resources.HideSloper
                    End If
                    ' In full screen, and on the print form, an overlay change needs the pattern
                    ' files rebuilt and the style reopened; on any other form, SetStyleOptions
                    ' refreshes the options with an empty argument.
                    If gbFullScreenFlag = True Then
                        CreatePatternFiles()
                        OpenStyle()
                        Exit Sub
                    End If
                    Select Case gsFormFlag
                        Case "frmPrint"
                            CreatePatternFiles()
                            OpenStyle()
                        Case Else
                            SetStyleOptions(String.Empty)
                    End Select
                Case "tbZoomAll"
                    gActiveCAD.ZoomAllTool()
                    gsDrawFrontCAD.ZoomAllTool()
                    gsDrawBackCAD.ZoomAllTool()
                Case "tbZoomWin"
                    ' The zoom-window tool always starts on the active control; the front and back
                    ' controls join only when gbReleaseMode is False.
                    gActiveCAD.ZoomWindowTool()
                    If gbReleaseMode = False Then
                        gsDrawFrontCAD.ZoomWindowTool()
                        gsDrawBackCAD.ZoomWindowTool()
                    End If
                Case "tbFullScreen"
                    Dim FileName As String = gsSystemPath & "\Contents\Temp.pat"
                    HideForm()
                    ' The active drawing is saved to Contents\Temp.pat before the full-screen form
                    ' is shown. gActiveCAD is switched to that form's control only after ShowForm,
                    ' so later commands act on the full-screen view.
                    gActiveCAD.SaveLAS(FileName)
                    gsPrevFormLoadedFlag = gsFormFlag
                    gsFormFlag = "frmFullScreen"
                    ShowForm()
                    gbFullScreenFlag = True
                    gActiveCAD = frmFullScreen.CADAll
                Case "tbDecimal"
                    ' The decimal and ease dialogs open modally and block until closed, while Help
                    ' opens modelessly and is brought to the front.
                    frmDecimal.ShowDialog()
                Case "tbEase"
                    frmEase.ShowDialog()
                Case "tbHelp"
                    frmHelp.Show()
                    frmHelp.BringToFront()
            End Select

        Catch ex As Exception
            ' Inner Try blocks in the save and print cases report their own errors, so this
            ' handler catches failures from the other cases.
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try


    End Sub


End Module
