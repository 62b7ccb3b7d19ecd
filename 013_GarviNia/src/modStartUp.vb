' Switches between the application's child windows inside frmMain, using two shared globals:
' giGarmentType, an integer garment code, and gsFormFlag, the name of the current screen.
' OpenPatterns picks the screen name for the garment code, calls ShowForm, and then loads that
' garment's controls. ShowForm makes the named form a child of frmMain and shows it. For garment
' screens it first pins the code to match the form and loads the control arrays. HideForm,
' RefreshForms and UnloadForms act on the form named in gsFormFlag, and UnloadPrevFormLoaded acts
' on the form named in gsPrevFormLoadedFlag. KillTempFiles deletes leftover pattern and HTML files
' under the Contents folder of gsSystemPath.
#Region "Imports"

Imports System.IO

#End Region

Module modStartUp

    ''' <summary>
    ''' Opens the screen for the current garment code and fills it with that garment's controls. If
    ''' the code has no case below, nothing is shown and gsFormFlag is still overwritten.
    ''' </summary>
    Friend Sub OpenPatterns()

        ' A code of 0 means no garment is chosen yet. When opening with a style, the last saved
        ' code is used instead. For example, with LastSavedGarmentType 6 the pants branch runs.
        If giGarmentType = 0 And gbOpenWithStyle Then
            giGarmentType = udtGlobal.LastSavedGarmentType
        End If

        ' The flag must be set before ShowForm runs, because ShowForm chooses the form only from
        ' gsFormFlag. If the name matches no case, ShowForm falls back to the welcome screen.
        gsFormFlag = GetFormNameForCreateStyle()

        ' ShowForm is called first in every branch. For garment screens it has already run
        ' LoadFormControlArrays and shown the form before the Load...Controls call. Codes such as
        ' 10 to 13, 15 and 17 match no case and do nothing.
        Select Case giGarmentType
            Case Is = 1 ' slopers
                ShowForm()
                LoadSloperControls()
            Case Is = 2 ' blouses
                ShowForm()
                LoadBlouseControls()
            Case Is = 3 ' dresses
                ShowForm()
                LoadDressControls()
            Case Is = 4 ' jackets
                ShowForm()
                LoadJacketControls()
            Case Is = 5 'jumpsuits
                ShowForm()
                LoadJumpsuitControls()
            Case Is = 6 ' pants
                ShowForm()
                LoadPantControls()
            Case Is = 7 ' sheaths
                ShowForm()
                LoadSheathControls()
            Case Is = 8 ' skirts
                ShowForm()
                LoadSkirtControls()
            Case Is = 9 ' accessories
                ShowForm()
                LoadAccessoriesControls()
            Case Is = 14 ' Historic
                ShowForm()
                LoadHistoricStyleControls()
            ' All three codes share one loader. ShowForm decides which code is in effect for
            ' frmEDresses (16 or 19) and for frmEthnic (20), based on gsCollection.
            Case Is = 16, 19, 20 ' PMB05, PMB07, PMB08 (U-neck) Edress
                ShowForm()
                LoadPMB05Controls()
            Case Is = 18 ' e-skirts
                ShowForm()
                LoadPMB06Controls()
        End Select

    End Sub
    ''' <summary>
    ''' Shows the form named by gsFormFlag as a child of frmMain, then sets tooltips and refreshes
    ''' it. Any exception is passed to GeneralError and not rethrown.
    ''' </summary>
    Friend Sub ShowForm()

        Try
            ' Clears the flag that HideForm sets when it hides a garment screen.
            gbHideForm = False

            ' Most screens are maximized. frmSave, frmStyleName and frmReprint are only given a
            ' parent and keep their own window state.
            Select Case gsFormFlag

                Case "frmWelcome"
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()

                Case "frmMeasure" ' capital M for convention for front 
                    frmMeasure.MdiParent = frmMain
                    frmMeasure.WindowState = FormWindowState.Maximized
                    frmMeasure.Show()

                Case "frmReport"
                    frmReport.MdiParent = frmMain
                    frmReport.WindowState = FormWindowState.Maximized
                    frmReport.Show()
                Case "frmDefaults"
                    frmDefaults.MdiParent = frmMain
                    frmDefaults.WindowState = FormWindowState.Maximized
                    frmDefaults.Show()
                Case "frmSave"
                    frmSave.MdiParent = frmMain
                    frmSave.Show()
                Case "frmStyleName"
                    frmStyleName.MdiParent = frmMain
                    frmStyleName.Show()
                Case "frmFullScreen"
                    frmFullScreen.MdiParent = frmMain
                    frmFullScreen.WindowState = FormWindowState.Maximized

                    frmFullScreen.Show()
                Case "frmReprint"
                    frmReprint.MdiParent = frmMain
                    frmReprint.Show()

                Case "frmCatalog" ' catalog
                    ' The front and back drawing globals are pointed at the catalog's own CAD
                    ' controls before the form is shown.
                    gsDrawFrontCAD = frmCatalog.CAD2
                    gsDrawBackCAD = frmCatalog.CAD3
                    frmCatalog.MdiParent = frmMain
                    frmCatalog.WindowState = FormWindowState.Maximized
                    frmCatalog.Show()
                Case "frmCollections"
                    frmCollections.MdiParent = frmMain
                    frmCollections.WindowState = FormWindowState.Maximized
                    frmCollections.Show()

                Case "frmPrint" ' print form
                    ' All the shared drawing references, including the module-level CAD2 and CAD3,
                    ' are pointed at the print form's controls. Anything using these globals
                    ' afterwards therefore works on frmPrint.
                    gActiveCAD = frmPrint.CADAll
                    gsDrawFrontCAD = frmPrint.CAD2
                    gsDrawBackCAD = frmPrint.CAD3
                    CAD2 = frmPrint.CAD2
                    CAD3 = frmPrint.CAD3
                    frmPrint.MdiParent = frmMain
                    frmPrint.WindowState = FormWindowState.Maximized
                    frmPrint.Show()

                Case "frmSlopers" ' slopers
                    ' The code is fixed to match the form so that LoadFormControlArrays picks this
                    ' garment's arrays even if giGarmentType was stale. Each garment case below
                    ' follows the same order: flag, code, arrays, then show.
                    gsFormFlag = "frmSlopers"
                    giGarmentType = 1
                    LoadFormControlArrays()
                    frmSlopers.MdiParent = frmMain
                    frmSlopers.WindowState = FormWindowState.Maximized
                    frmSlopers.Show()
                Case "frmBlouses" ' blouses
                    gsFormFlag = "frmBlouses"
                    giGarmentType = 2
                    LoadFormControlArrays()
                    frmBlouses.MdiParent = frmMain
                    frmBlouses.WindowState = FormWindowState.Maximized
                    frmBlouses.Show()
                Case "frmDresses" ' dresses
                    gsFormFlag = "frmDresses"
                    giGarmentType = 3
                    LoadFormControlArrays()
                    frmDresses.MdiParent = frmMain
                    frmDresses.WindowState = FormWindowState.Maximized
                    frmDresses.Show()
                Case "frmJackets" ' jackets
                    gsFormFlag = "frmJackets"
                    giGarmentType = 4
                    LoadFormControlArrays()
                    frmJackets.MdiParent = frmMain
                    frmJackets.WindowState = FormWindowState.Maximized
                    frmJackets.Show()
                Case "frmJumpsuits" ' jumpsuits
                    gsFormFlag = "frmJumpsuits"
                    giGarmentType = 5
                    LoadFormControlArrays()
                    frmJumpsuits.MdiParent = frmMain
                    frmJumpsuits.WindowState = FormWindowState.Maximized
                    frmJumpsuits.Show()
                Case "frmPants" ' pants
                    gsFormFlag = "frmPants"
                    giGarmentType = 6
                    LoadFormControlArrays()
                    frmPants.MdiParent = frmMain
                    frmPants.WindowState = FormWindowState.Maximized
                    frmPants.Show()
                Case "frmSheaths" ' sheaths
                    gsFormFlag = "frmSheaths"
                    giGarmentType = 7
                    LoadFormControlArrays()
                    frmSheaths.MdiParent = frmMain
                    frmSheaths.WindowState = FormWindowState.Maximized
                    frmSheaths.Show()
                Case "frmSkirts" ' skirts
                    gsFormFlag = "frmSkirts"
                    giGarmentType = 8
                    LoadFormControlArrays()
                    frmSkirts.MdiParent = frmMain
                    frmSkirts.WindowState = FormWindowState.Maximized
                    frmSkirts.Show()
                Case "frmAccessories" ' accessories
                    gsFormFlag = "frmAccessories"
                    giGarmentType = 9
                    LoadFormControlArrays()
                    frmAccessories.MdiParent = frmMain
                    frmAccessories.WindowState = FormWindowState.Maximized
                    frmAccessories.Show()
                Case "frmHistoric" ' historic
                    gsFormFlag = "frmHistoric"
                    giGarmentType = 14
                    LoadFormControlArrays()
                    frmHistoric.MdiParent = frmMain
                    frmHistoric.WindowState = FormWindowState.Maximized
                    frmHistoric.Show()
                Case "frmESkirts" ' e-skirts
                    gsFormFlag = "frmESkirts"
                    giGarmentType = 18
                    LoadFormControlArrays()
                    frmESkirts.MdiParent = frmMain
                    frmESkirts.WindowState = FormWindowState.Maximized
                    frmESkirts.Show()
                Case "frmEDresses" ' e-dresses
                    gsFormFlag = "frmEDresses"


                    ' Only PMB05 (code 16) and PMB07 (code 19) change the code. Any other
                    ' collection leaves giGarmentType as it was. LoadFormControlArrays then uses
                    ' that old value, and with no matching case it loads only the shared women
                    ' arrays.
                    Select Case gsCollection

                        Case Is = "PMB05"
                            giGarmentType = 16
                        Case Is = "PMB07"
                            giGarmentType = 19

                    End Select

                    LoadFormControlArrays()
                    frmEDresses.MdiParent = frmMain
                    frmEDresses.WindowState = FormWindowState.Maximized
                    frmEDresses.Show()
                Case "frmEthnic" ' ethnic
                    gsFormFlag = "frmEthnic"
                    ' PMB08 sets code 20, which makes LoadFormControlArrays load the ethnic
                    ' arrays. Any other collection keeps the existing code.
                    If gsCollection = "PMB08" Then
                        giGarmentType = 20
                    End If

                    LoadFormControlArrays()
                    frmEthnic.MdiParent = frmMain
                    frmEthnic.WindowState = FormWindowState.Maximized
                    frmEthnic.Show()
                ' An unknown or empty flag shows the welcome screen but leaves gsFormFlag
                ' unchanged. RefreshForms then finds no match and refreshes nothing.
                Case Else
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()

            End Select

            ' Both calls run after whichever form was shown, and they still run for the fallback
            ' case.
            SetToolTips()

            RefreshForms()

        Catch ex As Exception
            ' The current method's name is looked up at run time so GeneralError can report where
            ' the failure happened.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Hides the form named by gsFormFlag without disposing it. Only the garment screens set
    ''' gbHideForm, and ShowForm clears it again. frmCollections, frmDefaults, frmStyleName,
    ''' frmFullScreen and frmReprint have no case here and stay visible.
    ''' </summary>
    Friend Sub HideForm()

        Select Case gsFormFlag

            Case "frmWelcome"
                frmWelcome.Hide()
            Case "frmReport"
                frmReport.Hide()
            Case "frmMeasure"
                frmMeasure.Hide()
            Case "frmPrint"
                frmPrint.Hide()
            Case "frmSave"
                frmSave.Hide()
            Case "frmCatalog"
                frmCatalog.Hide()
            Case "frmSlopers"
                frmSlopers.Hide()
                gbHideForm = True
            Case "frmBlouses"
                frmBlouses.Hide()
                gbHideForm = True
            Case "frmDresses"
                frmDresses.Hide()
                gbHideForm = True
            Case "frmJackets"
                frmJackets.Hide()
                gbHideForm = True
            Case "frmJumpsuits"
                frmJumpsuits.Hide()
                gbHideForm = True
            Case "frmPants"
                frmPants.Hide()
                gbHideForm = True
            Case "frmSheaths"
                frmSheaths.Hide()
                gbHideForm = True
            Case "frmSkirts"
                frmSkirts.Hide()
                gbHideForm = True
            Case "frmAccessories"
                frmAccessories.Hide()
                gbHideForm = True
            Case "frmHistoric"
                frmHistoric.Hide()
                gbHideForm = True
            Case "frmESkirts"
                frmESkirts.Hide()
                gbHideForm = True
            Case "frmEDresses"
                frmEDresses.Hide()
                gbHideForm = True
            Case "frmEthnic"
                frmEthnic.Hide()
                gbHideForm = True

        End Select

    End Sub

    ''' <summary>
    ''' Repaints the form named by gsFormFlag. frmReport, frmDefaults, frmStyleName, frmFullScreen
    ''' and frmReprint have no case, so they are not refreshed.
    ''' </summary>
    Friend Sub RefreshForms()

        Select Case gsFormFlag

            Case "frmWelcome" ' welcome page
                frmWelcome.Refresh()

            Case "frmMeasure" ' measure page
                frmMeasure.Refresh()

            Case "frmPrint" ' print page
                frmPrint.Refresh()

            Case "frmSave" ' save page
                frmSave.Refresh()

            Case "frmCatalog" ' catalog
                frmCatalog.Refresh()
            Case "frmCollections"
                frmCollections.Refresh()

            Case "frmHistoric" ' historic
                frmHistoric.Refresh()

            Case "frmSlopers" ' slopers
                frmSlopers.Refresh()
            Case "frmBlouses" ' blouses
                frmBlouses.Refresh()
            Case "frmDresses" ' dresses
                frmDresses.Refresh()
            Case "frmJackets" ' jackets
                frmJackets.Refresh()
            Case "frmJumpsuits" ' jumpsuits
                frmJumpsuits.Refresh()
            Case "frmPants" ' pants
                frmPants.Refresh()
            Case "frmSheaths" ' sheaths
                frmSheaths.Refresh()
            Case "frmSkirts" ' skirts
                frmSkirts.Refresh()
            Case "frmAccessories" ' accessories
                frmAccessories.Refresh()
            Case "frmESkirts" ' e-skirt
                frmESkirts.Refresh()
            Case "frmEDresses" ' e-dress
                frmEDresses.Refresh()
            Case "frmEthnic" ' e-thnic
                frmEthnic.Refresh()
        End Select

    End Sub

    ''' <summary>
    ''' Disposes the form named by gsPrevFormLoadedFlag, which is tracked separately from the
    ''' current screen. In Visual Basic, using a disposed default form instance again creates a new
    ''' instance, so the form can still be reopened later.
    ''' </summary>
    Friend Sub UnloadPrevFormLoaded()
        Select Case gsPrevFormLoadedFlag

            Case "frmWelcome" ' welcome page
                frmWelcome.Dispose()

            Case "frmMeasure" ' measure page
                frmMeasure.Dispose()

            Case "frmPrint" ' print page
                frmPrint.Dispose()

            Case "frmSave" ' save page
                frmSave.Dispose()

            Case "frmCatalog" ' catalog form
                frmCatalog.Dispose()

            Case "frmSlopers" ' slopers
                frmSlopers.Dispose()
            Case "frmBlouses" ' blouses
                frmBlouses.Dispose()
            Case "frmDresses" ' dresses
                frmDresses.Dispose()
            Case "frmJackets" ' jackets
                frmJackets.Dispose()
            Case "frmJumpsuits" ' jumpsuits
                frmJumpsuits.Dispose()
            Case "frmPants" ' pants
                frmPants.Dispose()
            Case "frmSheaths" ' sheaths
                frmSheaths.Dispose()
            Case "frmSkirts" ' skirts
                frmSkirts.Dispose()
            Case "frmAccessories" ' Accessories
                frmAccessories.Dispose()
            Case "frmCollections"
                frmCollections.Dispose()
            Case "frmHistoric" ' Historic
                frmHistoric.Dispose()
            Case "frmESkirts" ' e-skirts
                frmESkirts.Dispose()
            Case "frmEDresses" ' e-dresses
                frmEDresses.Dispose()
            Case "frmEthnic" ' ethnic
                frmEthnic.Dispose()

        End Select
    End Sub
    ''' <summary>
    ''' Disposes the current screen and resets the flag to the welcome screen. It does not show
    ''' anything itself.
    ''' </summary>
    Friend Sub UnloadForms()

        ' When the previous screen was the measurement form, SetInitialMeasurements runs before
        ' any form is disposed.
        If gsPrevFormLoadedFlag = "frmMeasure" Then
            SetInitialMeasurements()
        End If

        Select Case gsFormFlag

            Case "frmWelcome" ' welcome page
                frmWelcome.Dispose()

            Case "frmMeasure" ' measure page
                frmMeasure.Dispose()

            Case "frmPrint" ' print page
                frmPrint.Dispose()

            Case "frmSave" ' save page
                frmSave.Dispose()

            Case "frmCatalog" ' catalog form
                frmCatalog.Dispose()

            Case "frmSlopers" ' slopers
                frmSlopers.Dispose()
            Case "frmBlouses" ' blouses
                frmBlouses.Dispose()
            Case "frmDresses" ' dresses
                frmDresses.Dispose()
            Case "frmJackets" ' jackets
                frmJackets.Dispose()
            Case "frmJumpsuits" ' jumpsuits
                frmJumpsuits.Dispose()
            Case "frmPants" ' pants
                frmPants.Dispose()
            Case "frmSheaths" ' sheaths
                frmSheaths.Dispose()
            Case "frmSkirts" ' skirts
                frmSkirts.Dispose()
            Case "frmAccessories" ' Accessories
                frmAccessories.Dispose()
            Case "frmCollections" ' collections
                frmCollections.Dispose()
            Case "frmHistoric" ' Historic
                frmHistoric.Dispose()
            Case "frmESkirts" ' e-skirts
                frmESkirts.Dispose()
            Case "frmEDresses" ' e-dresses
                frmEDresses.Dispose()
            Case "frmEthnic" ' ethnic
                frmEthnic.Dispose()

        End Select

        ' The flag is reset even when no case matched, so a later ShowForm call opens the welcome
        ' screen.
        gsFormFlag = "frmWelcome"

    End Sub

    ''' <summary>
    ''' Loads the control arrays for the current garment code, then the shared women arrays, then
    ''' resets the drawing references. ShowForm calls it before each garment form is shown.
    ''' </summary>
    Friend Sub LoadFormControlArrays()
        Try

            ' The code-to-loader mapping must agree with OpenPatterns and ShowForm. Codes 16 and
            ' 19 share the e-dress loader, 20 loads ethnic and 18 loads e-skirts. A code with no
            ' case skips straight to the shared arrays.
            Select Case giGarmentType


                Case Is = 1 'slopers
                    LoadSloperControlArrays()
                Case Is = 2
                    LoadBlouseControlArrays()
                Case Is = 3
                    LoadDressControlArrays()
                Case Is = 4
                    LoadJacketControlArrays()
                Case Is = 5
                    LoadJumpsuitControlArrays()
                Case Is = 6
                    LoadPantsControlArrays()
                Case Is = 7
                    LoadSheathControlArrays()
                Case Is = 8
                    LoadSkirtControlArrays()
                Case Is = 9
                    LoadAccessoriesControlArrays()
                Case Is = 14
                    LoadHistoricControlArrays()
                Case Is = 16, 19
                    LoadEDressControlArrays()
                Case Is = 20
                    LoadEthnicControlArrays()
                Case Is = 18
                    LoadESkirtControlArrays()

            End Select
            ' Runs after the garment-specific arrays for every code, including codes with no case.
            ' It is skipped only if a loader throws.
            LoadWomenControlArrays()


            ' These assignments come after the loaders, so they take whatever CAD1 to CAD3 hold at
            ' this point. On garment screens they override anything ShowForm set earlier.
            gActiveCAD = CAD1
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3

            ' The guard skips the hide step when the guide-sheet toolbar item does not exist,
            ' avoiding a null reference.
            If Not IsNothing(tbGuideSheet) Then
                tbGuideSheet.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Deletes a fixed list of scratch pattern files and generated HTML pages under the Contents
    ''' folder.
    ''' </summary>
    Friend Sub KillTempFiles()

        Try

            ' The base path is joined to each file name by plain string concatenation, with a
            ' backslash added after Contents.
            Dim spathstring As String = gsSystemPath & "\Contents\"

            Dim sPath As String = spathstring & "torso.pat"

            ' A file is deleted only when it exists and FileInUse reports it free. A locked file
            ' is left in place and the next file is tried.
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

            sPath = spathstring & "collar.pat"
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

            sPath = spathstring & "sleeve.pat"
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

            sPath = spathstring & "lower.pat"
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

            sPath = spathstring & "pocket.pat"
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

            sPath = spathstring & "facing.pat"
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

            sPath = spathstring & "patterns.pat"
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

            sPath = spathstring & "temp.pat"
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

            ' The two HTML pages sit in an HTML subfolder under Contents.
            sPath = spathstring & "HTML\Summary.htm"
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

            sPath = spathstring & "HTML\Glossary.htm"
            If File.Exists(sPath) And Not FileInUse(sPath) Then
                Kill(sPath)
            End If

        Catch ex As Exception
            ' All deletions share one Try block. An exception on any file skips the remaining
            ' files and is reported through GeneralError.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try


    End Sub

End Module
