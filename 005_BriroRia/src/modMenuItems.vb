' Routes a toolbar button name to its action through one Select Case. The navigation buttons
' record the current form name in gsPrevFormLoadedFlag, call UnloadPrevFormLoaded, set gsFormFlag
' to the target form and call ShowForm. Save and print set exactly one of gbSaveStyle, gbOpenStyle
' and gbPrintStyle, and for any garment type other than ModType.glLFL they first require
' CheckForSleeve to pass. Other buttons toggle the overlay, zoom the CAD controls, open full
' screen or open dialogs. Exceptions go to GeneralError together with the method's name.
Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic

Imports CADEngine.NET
Imports CADEngine.NET.Structures
Imports CADEngine.NET.Enums
Imports System.Reflection.MethodBase
Imports CADEngine.NET.Globals
Imports CADEngine.NET.Constants


Module modMenuItems

    Private iResponse As Int32
    ''' <summary>
    ''' In VB.NET both names in this declaration are String; the fields are module-level, so message
    ''' text is kept and reused between calls.
    ''' </summary>
    Private sMsg, sMsg1 As String

    ' Function Specification:  GarmentToolbars
    ' Parameters
    ' Variables:
    ' -none
    ' Calls:
    ' Notes:
    ' Revision History:
    '*******************************************************************************
    Friend Sub GarmentToolbars(ByVal sButton As String)

        Try
            ' A button name that matches no Case falls through silently, with no action and no
            ' error.
            Select Case sButton

                Case "tbHome"
                    ' The current name is copied to gsPrevFormLoadedFlag before
                    ' UnloadPrevFormLoaded runs, and the target is placed in gsFormFlag before
                    ' ShowForm. Neither call takes arguments, so these globals carry the form
                    ' names and this order must be kept.
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmWelcome"
                    ShowForm()

                Case "tbCharts"
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmMeasure"
                    ShowForm()

                Case "tbDefaults"
                    ' DoEvents lets pending window messages run before the form switch starts.
                    System.Windows.Forms.Application.DoEvents()
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmDefaults"
                    ShowForm()

                Case "tbSave"

                    ' When gbRetailMode is False, the code restores the default cursor and uses
                    ' Exit Sub, which leaves GarmentToolbars entirely and does not just end this
                    ' Case.
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  Saving patterns has been disabled."
                        CustomBox(sMsg, 1)
                        frmMain.Cursor = Cursors.Default
                        Exit Sub
                    Else
                        Try
                            ' The glLFL type (value 9) goes to frmSave without a sleeve check.
                            ' Unlike the navigation cases, the current form is hidden, not
                            ' unloaded.
                            If giGarmentType = ModType.glLFL Then
                                HideForm()
                                gsPrevFormLoadedFlag = gsFormFlag
                                ' The mode flags are set so that only the save flag is True,
                                ' leaving no open or print mode from an earlier action.
                                gbSaveStyle = True
                                gbOpenStyle = False
                                gbPrintStyle = False
                                gsFormFlag = "frmSave"
                                ShowForm()
                            Else

                                If CheckForSleeve() Then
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
                            ' GetCurrentMethod().Name evaluates to "GarmentToolbars", so nested
                            ' and outer failures are reported under the same name.
                            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                            Call GeneralError(strProcName, ex)
                        End Try
                    End If


                Case "tbPrint"
                    Dim lHeight As Long
                    Dim lWidth As Long
                    Dim sImagePath As String = ""

                    Try
                        System.Windows.Forms.Application.DoEvents()

                        ' For any type other than glLFL, a missing sleeve stops the print before
                        ' any image is written.
                        If giGarmentType <> ModType.glLFL Then
                            If CheckForSleeve() = False Then
                                sMsg1 = "The style of sleeve determines the size and shape of the armhole. You must choose a sleeve for this style prior to printing the style."
                                iResponse = CustomBox(sMsg1, 1)
                                Exit Sub
                            End If
                        End If

                        sImagePath = udtImagePath.Temp & "Temp_Front.png"

                        ' Don't rewrite temp file
                        If FileInUse(sImagePath) = False Then
                            ' CAD2 supplies the front image. lWidth and lHeight are never
                            ' assigned, so they are passed to SaveBitmap at 0.
                            CAD2.SaveBitmap(sImagePath, lWidth, lHeight)
                        End If
                        ' The back image from CAD3 is written only for types other than glLFL, so
                        ' glLFL prints with the front image alone.
                        If giGarmentType <> ModType.glLFL Then
                            sImagePath = udtImagePath.Temp & "Temp_Back.png"
                            If FileInUse(sImagePath) = False Then
                                CAD3.SaveBitmap(sImagePath, lWidth, lHeight)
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
                        Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                        Call GeneralError(strProcName, ex)
                    End Try

                Case "tbSloper" '"Overlay"

                    ' The ElseIf covers the only other Boolean value, so exactly one caption and
                    ' glyph pair is applied, and it matches the new state.
                    udtGlobal.ShowSloper = Not udtGlobal.ShowSloper

                    If udtGlobal.ShowSloper = False Then
                        tbSloper.Caption = "Show Overlay"
                        tbSloper.Glyph = My.Resources.ShowSloper
                    ElseIf udtGlobal.ShowSloper = True Then
                        tbSloper.Caption = "Hide Overlay"
                        tbSloper.Glyph = My.Resources.HideSloper
                    End If

                    ' In full screen, or when frmPrint is showing, the pattern files are rebuilt
                    ' and the style is reopened; any other form only reapplies its style options,
                    ' with an empty argument.
                    If gbFullScreenFlag Then
                        CreatePatternFiles()
                        OpenStyle()
                    Else
                        Select Case gsFormFlag
                            Case "frmPrint"
                                CreatePatternFiles()
                                OpenStyle()
                            Case Else
                                Call SetStyleOptions(String.Empty)
                        End Select
                    End If

                Case "tbZoomAll"
                    ' Zoom to extents
                    gActiveCAD.ZoomAllTool()
                    gsDrawFrontCAD.ZoomAllTool()
                    gsDrawBackCAD.ZoomAllTool()


                Case "tbZoomWin"
                    ' Zoom to window
                    gActiveCAD.ZoomWindowTool()
                    ' Outside release mode, the front and back controls also enter window zoom
                    ' along with the active one.
                    If gbReleaseMode = False Then
                        gsDrawFrontCAD.ZoomWindowTool()
                        gsDrawBackCAD.ZoomWindowTool()
                    End If

                Case "tbFullScreen"

                    ' Fixed path under the install folder, so each full-screen entry overwrites
                    ' the previous Temp.pat.
                    Dim sPath As String = gsSystemPath & "\Contents\Temp.pat"

                    ' Hide main form
                    HideForm()

                    'save pat to temp folder
                    gActiveCAD.SaveLAS(sPath)

                    ' Show new form
                    gsPrevFormLoadedFlag = gsFormFlag
                    gsFormFlag = "frmFullScreen"
                    ShowForm()
                    gbFullScreenFlag = True

                    ' gActiveCAD is reassigned only after SaveLAS has saved the old control's
                    ' drawing. gbFullScreenFlag is set after ShowForm returns, so during ShowForm
                    ' it still holds its earlier value.
                    gActiveCAD = frmFullScreen.CADAll


                Case "tbDecimal" 'Increment Button
                    ' ShowDialog is modal, so GarmentToolbars waits here until the dialog closes.
                    frmDecimal.ShowDialog()

                Case "tbEase" 'Ease
                    frmEase.ShowDialog()

                Case "tbGuideSheet" 'Guide sheet: the style's pattern guide summary
                    DisplaySummaries(1)

                Case "tbHelp"
                    ' Show is non-modal; BringToFront raises the help window above others even if
                    ' it is already open.
                    frmHelp.Show()
                    frmHelp.BringToFront()

            End Select

        Catch ex As Exception
            ' Errors from any Case without its own Try, such as navigation, overlay, zoom or full
            ' screen, end up here.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try

    End Sub

End Module
