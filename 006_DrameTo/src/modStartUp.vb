' Routes the application between child windows of frmMain using the string flags gsFormFlag
' (current screen) and gsPrevFormLoadedFlag (previous screen). ShowForm reads gsFormFlag, makes
' that form an MDI child, maximizes it and shows it. For the print, save and sloper screens it
' also points the shared CAD globals at that form's controls. OpenPatterns picks a sloper screen
' from the body type, sets the flag, shows the form and then loads its controls. The hide and
' unload routines dispose of forms by the same flags, and the remaining helpers map garment types
' to names, build summary folder paths and delete temporary output files.
Option Strict Off
Option Explicit On

Imports System.IO
Imports DrameTo.modLIBGlobals
Imports DrameTo.modPrint
Imports DrameTo.modStructures

Module modStartUp
    ''' <summary>
    ''' Returns True only when gsFormFlag names one of the three sloper screens; the Else branch
    ''' assigns nothing, so any other flag leaves the Boolean default False.
    ''' </summary>
    Friend Function GetStyleScreenFlag() As Boolean

        Select Case gsFormFlag
            Case "frmWSlopers", "frmMSlopers", "frmCSlopers"

                GetStyleScreenFlag = True

            Case Else


        End Select

    End Function

    ''' <summary>
    ''' Applies the same sloper-screen test as GetStyleScreenFlag, but to gsPrevFormLoadedFlag.
    ''' </summary>
    Friend Function GetPreviousStyleScreenFlag() As Boolean

        Select Case gsPrevFormLoadedFlag
            Case "frmWSlopers", "frmMSlopers", "frmCSlopers"

                GetPreviousStyleScreenFlag = True

            Case Else


        End Select

    End Function

    ''' <summary>
    ''' Any body type other than Child or Men, including Women and unset values, maps to
    ''' frmWSlopers; the returned strings match the flags that ShowForm recognizes.
    ''' </summary>
    Friend Function GetFormNameForCreateStyle() As String


        Select Case udtGlobal.BodyType
            Case eBodyType.Child
                GetFormNameForCreateStyle = "frmCSlopers"
            Case eBodyType.Men
                GetFormNameForCreateStyle = "frmMSlopers"
            Case Else
                GetFormNameForCreateStyle = "frmWSlopers"
        End Select

    End Function
    ''' <summary>
    ''' Ignores its argument and returns the same text for every garment type.
    ''' </summary>
    Friend Function GetGarmentType(ByVal iGarmentType As Integer) As String

        GetGarmentType = "Fit Garment"

    End Function
    ''' <summary>
    ''' Both branches return "FitGarments", so every input, including Undefined, gives the same
    ''' folder-style name.
    ''' </summary>
    Friend Function GetGarmentTypeName(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType
            Case eFGGarmentType.FitGarment
                GetGarmentTypeName = "FitGarments"
            Case Else
                GetGarmentTypeName = "FitGarments"
        End Select

    End Function
    ''' <summary>
    ''' Only the exact text "Fit Garments" maps to FitGarment; any other string, including empty,
    ''' gives Undefined.
    ''' </summary>
    Friend Function GetGarmentTypeFromName(ByVal sGarmentType As String) As Integer

        Select Case sGarmentType
            Case "Fit Garments"
                GetGarmentTypeFromName = eFGGarmentType.FitGarment
            Case Else
                GetGarmentTypeFromName = eFGGarmentType.Undefined
        End Select

    End Function
    Friend Sub OpenPatterns()


        ' With no garment type chosen and a style being opened, this restores the last saved type.
        ' Each sloper branch of ShowForm then sets giGarmentType to FitGarment before the Load
        ' call runs.
        If giGarmentType = eFGGarmentType.Undefined And gbOpenWithStyle = True Then
            giGarmentType = udtGlobal.LastSavedGarmentType
        End If
        ' The flag must be set before ShowForm because ShowForm selects on it. Controls are loaded
        ' only after the form is shown and the CAD globals point at it. A body type outside these
        ' three shows nothing.
        Select Case udtGlobal.BodyType
            Case eBodyType.Women
                gsFormFlag = "frmWSlopers"
                Call ShowForm()
                Call LoadWSloperControls()
            Case eBodyType.Men
                gsFormFlag = "frmMSlopers"
                Call ShowForm()
                Call LoadMSloperControls()
            Case eBodyType.Child
                gsFormFlag = "frmCSlopers"
                Call ShowForm()
                Call LoadCSloperControls()
        End Select

    End Sub
    Friend Sub ShowForm()

        Try

            ' This flag is cleared on every show; HideForm sets it back to True only for the
            ' sloper screens.
            gbHideForm = False
            Select Case gsFormFlag
                Case "frmWelcome"


                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()

                Case "frmMeasure"

                    frmMeasure.MdiParent = frmMain
                    frmMeasure.WindowState = FormWindowState.Maximized
                    frmMeasure.Show()

                Case "frmCatalog"
                    frmCatalog.MdiParent = frmMain
                    frmCatalog.WindowState = FormWindowState.Maximized
                    frmCatalog.Show()

                Case "frmReport"
                    frmReport.MdiParent = frmMain
                    frmReport.WindowState = FormWindowState.Maximized
                    frmReport.Show()

                Case "frmPrint"

                    ' The print and save screens bind gActiveCAD to CADAll, while the sloper
                    ' screens bind it to CAD1. In all cases CAD2 and CAD3 feed the front and back
                    ' globals, so drawing through these globals targets whichever of these forms
                    ' was shown last.
                    gActiveCAD = frmPrint.CADAll
                    gsDrawFrontCAD = frmPrint.CAD2
                    gsDrawBackCAD = frmPrint.CAD3

                    frmPrint.MdiParent = frmMain
                    frmPrint.WindowState = FormWindowState.Maximized
                    frmPrint.Show()

                Case "frmSave"

                    gActiveCAD = frmSave.CADAll
                    gsDrawFrontCAD = frmSave.CAD2
                    gsDrawBackCAD = frmSave.CAD3
                    frmSave.MdiParent = frmMain
                    frmSave.WindowState = FormWindowState.Maximized
                    frmSave.Show()


                Case "frmDefaults"

                    frmDefaults.MdiParent = frmMain
                    frmDefaults.WindowState = FormWindowState.Maximized
                    frmDefaults.Show()

                Case "frmFullScreen"

                    frmFullScreen.MdiParent = frmMain
                    frmFullScreen.WindowState = FormWindowState.Maximized
                    frmFullScreen.Show()

                ' This is the only screen that is shown without being maximized.
                Case "frmStyleName"
                    frmStyleName.MdiParent = frmMain
                    frmStyleName.Show()

                Case "frmReprint"

                    frmReprint.MdiParent = frmMain
                    frmReprint.WindowState = FormWindowState.Maximized
                    frmReprint.Show()

                Case "frmWSlopers"

                    gActiveCAD = frmWSlopers.CAD1
                    gsDrawFrontCAD = frmWSlopers.CAD2
                    gsDrawBackCAD = frmWSlopers.CAD3
                    gsFormFlag = "frmWSlopers"
                    ' Showing any sloper screen forces the garment type to FitGarment, whatever
                    ' value was restored earlier.
                    giGarmentType = eFGGarmentType.FitGarment

                    frmWSlopers.MdiParent = frmMain
                    frmWSlopers.WindowState = FormWindowState.Maximized
                    frmWSlopers.Show()

                Case "frmMSlopers"

                    gActiveCAD = frmMSlopers.CAD1
                    gsDrawFrontCAD = frmMSlopers.CAD2
                    gsDrawBackCAD = frmMSlopers.CAD3
                    gsFormFlag = "frmMSlopers"
                    giGarmentType = eFGGarmentType.FitGarment

                    frmMSlopers.MdiParent = frmMain
                    frmMSlopers.WindowState = FormWindowState.Maximized
                    frmMSlopers.Show()

                Case "frmCSlopers"

                    gActiveCAD = frmCSlopers.CAD1
                    gsDrawFrontCAD = frmCSlopers.CAD2
                    gsDrawBackCAD = frmCSlopers.CAD3
                    gsFormFlag = "frmCSlopers"
                    giGarmentType = eFGGarmentType.FitGarment

                    frmCSlopers.MdiParent = frmMain
                    frmCSlopers.WindowState = FormWindowState.Maximized
                    frmCSlopers.Show()

                ' An unrecognized or empty flag falls back to the welcome screen.
                Case Else
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()

            End Select
        Catch ex As Exception
            ' Errors are passed to GeneralError with the method name and are not rethrown, so the
            ' caller continues.
            Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name


            GeneralError(procName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Only the measure, print and sloper screens are hidden, and gbHideForm is set only for the
    ''' sloper screens; any other flag leaves its form visible.
    ''' </summary>
    Friend Sub HideForm()

        Select Case gsFormFlag
            Case "frmMeasure"
                frmMeasure.Hide()
            Case "frmPrint"
                frmPrint.Hide()
            Case "frmWSlopers"
                frmWSlopers.Hide()
                gbHideForm = True
            Case "frmMSlopers"
                frmMSlopers.Hide()
                gbHideForm = True
            Case "frmCSlopers"
                frmCSlopers.Hide()
                gbHideForm = True
        End Select

    End Sub
    ''' <summary>
    ''' Disposes of the form named by the previous-screen flag; unlike UnloadPrevFormLoaded, it does
    ''' not handle frmWelcome.
    ''' </summary>
    Friend Sub UnloadForm()

        Select Case gsPrevFormLoadedFlag
            Case "frmMeasure"
                frmMeasure.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmWSlopers"
                frmWSlopers.Dispose()
            Case "frmMSlopers"
                frmMSlopers.Dispose()
            Case "frmCSlopers"
                frmCSlopers.Dispose()
        End Select

    End Sub

    ''' <summary>
    ''' When the previous screen was the measure screen, DrawWomen runs before the current form is
    ''' disposed. Clearing gsFormFlag afterwards makes GetStyleScreenFlag return False, and ShowForm
    ''' falls through to the welcome screen until a new flag is set.
    ''' </summary>
    Friend Sub UnloadForms()

        If gsPrevFormLoadedFlag = "frmMeasure" Then
            Call DrawWomen()
        End If

        Select Case gsFormFlag
            Case "frmMeasure"
                frmMeasure.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmWSlopers"
                frmWSlopers.Dispose()
            Case "frmMSlopers"
                frmMSlopers.Dispose()
            Case "frmCSlopers"
                frmCSlopers.Dispose()
        End Select

        gsFormFlag = ""

    End Sub

    ''' <summary>
    ''' Does the same as UnloadForm and also disposes of frmWelcome when it was the previous screen.
    ''' </summary>
    Friend Sub UnloadPrevFormLoaded()


        Select Case gsPrevFormLoadedFlag
            Case "frmWelcome"
                frmWelcome.Dispose()
            Case "frmMeasure"
                frmMeasure.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmWSlopers"
                frmWSlopers.Dispose()
            Case "frmMSlopers"
                frmMSlopers.Dispose()
            Case "frmCSlopers"
                frmCSlopers.Dispose()
        End Select
    End Sub
    ''' <summary>
    ''' Deletes four fixed files under the Contents folder. Each file is checked before deletion, so
    ''' a missing file is skipped. All four deletions share one Try, so an error on one file leaves
    ''' the later ones in place.
    ''' </summary>
    Friend Sub KillTempFiles()

        Try

            Dim sPath As String
            Dim sTemp As String
            sPath = gsSystemPath & "\Contents\"
            sTemp = sPath & "patterns.pat"
            If File.Exists(sTemp) Then Kill(sTemp)
            sTemp = sPath & "HTML\Summary.htm"
            If File.Exists(sTemp) Then Kill(sTemp)
            sTemp = sPath & "HTML\Temp_Front.png"
            If File.Exists(sTemp) Then Kill(sTemp)
            sTemp = sPath & "HTML\Temp_Back.png"
            If File.Exists(sTemp) Then Kill(sTemp)

        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name


            GeneralError(procName, ex)

        End Try

    End Sub
    Friend Sub EnableAccessoriesForSummary()


    End Sub
    ''' <summary>
    ''' For example, body type Men with FitGarment gives gsSystemPath &amp;
    ''' "\Styles\Summaries\Men\FitGarments". A body type outside the three cases leaves the prefix
    ''' empty, which puts two backslashes before FitGarments.
    ''' </summary>
    Friend Function GetFilePathForSummaries(ByVal iGarmentType As Integer) As String

        Dim sPrefix As String = ""


        Select Case udtGlobal.BodyType
            Case eBodyType.Men
                sPrefix = "Men"
            Case eBodyType.Child
                sPrefix = "Children"
            Case eBodyType.Women
                sPrefix = "Women"

        End Select

        ' Every garment type resolves to the same FitGarments folder.
        Select Case iGarmentType
            Case eFGGarmentType.FitGarment
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sPrefix & "\FitGarments"
            Case Else

                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sPrefix & "\FitGarments"
        End Select

    End Function
End Module
