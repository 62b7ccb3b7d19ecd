Option Explicit On
Imports System.ComponentModel
Imports DevExpress.XtraBars

Module modStartUp

#Region "Private Member Variables"

#End Region

#Region "Public Member Variables"

#End Region

#Region "Global Member Procedures"

  ''' <summary>
  '''    Method Level     :   Public
  '''    Method Name      :   ShowForm()
  ''' ************************************************************
  ''' <para>Comments      :   Shows the form selected from the toolbar</para>
  '''  
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  Friend Sub ShowForm()
    Try

      ' Cleared on every show. HideForm sets it back to True only for the garment screens, so it
      ' reads True only between hiding a garment screen and the next ShowForm.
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

        Case "frmCatalog"
          ' The catalog draws on its own CAD2 and CAD3, so the front and back drawing targets are
          ' repointed before it is shown.
          gsDrawFrontCAD = frmCatalog.CAD2
          gsDrawBackCAD = frmCatalog.CAD3
          frmCatalog.MdiParent = frmMain
          frmCatalog.WindowState = FormWindowState.Maximized
          frmCatalog.Show()

        Case "frmPrint"
          ' Print points the active drawing target at CADAll and the module-level CAD2 and CAD3 at
          ' the print form's controls. Opening a garment screen afterwards resets gActiveCAD to
          ' CAD1 through LoadFormControlArrays.
          gActiveCAD = frmPrint.CADAll
          gsDrawFrontCAD = frmPrint.CAD2
          gsDrawBackCAD = frmPrint.CAD3
          CAD2 = frmPrint.CAD2
          CAD3 = frmPrint.CAD3
          frmPrint.MdiParent = frmMain
          frmPrint.WindowState = FormWindowState.Maximized
          frmPrint.Show()

        Case "frmSlopers"
          gsFormFlag = "frmSlopers"
          ' giGarmentType must be set before LoadFormControlArrays, which picks the control arrays
          ' by this value rather than by the form flag. The same holds for each garment case
          ' below.
          giGarmentType = enumGarmentType.Slopers         'Set garment type to slopers 
          LoadFormControlArrays()
          frmSlopers.MdiParent = frmMain
          frmSlopers.WindowState = FormWindowState.Maximized
          frmSlopers.Show()

        Case "frmBlouses"
          gsFormFlag = "frmBlouses"
          giGarmentType = enumGarmentType.Blouses         'Set garment type to blouses
          LoadFormControlArrays()
          frmBlouses.MdiParent = frmMain
          frmBlouses.WindowState = FormWindowState.Maximized
          frmBlouses.Show()

        Case "frmDresses"
          gsFormFlag = "frmDresses"
          giGarmentType = enumGarmentType.Dresses         'Set garment type to dresses
          LoadFormControlArrays()
          frmDresses.MdiParent = frmMain
          frmDresses.WindowState = FormWindowState.Maximized
          frmDresses.Show()

        Case "frmJackets"
          gsFormFlag = "frmJackets"
          giGarmentType = enumGarmentType.Jackets         'Set garment type to jackets
          LoadFormControlArrays()
          frmJackets.MdiParent = frmMain
          frmJackets.WindowState = FormWindowState.Maximized
          frmJackets.Show()

        Case "frmJumpsuits"
          gsFormFlag = "frmJumpsuits"
          giGarmentType = enumGarmentType.Jumpsuits
          LoadFormControlArrays()
          frmJumpsuits.MdiParent = frmMain
          frmJumpsuits.WindowState = FormWindowState.Maximized
          frmJumpsuits.Show()

        Case "frmPants"
          gsFormFlag = "frmPants"
          giGarmentType = enumGarmentType.Pants           'Set garment type to pants
          LoadFormControlArrays()
          frmPants.MdiParent = frmMain
          frmPants.WindowState = FormWindowState.Maximized
          frmPants.Show()


        Case "frmSwimwear"
          gsFormFlag = "frmSwimwear"
          giGarmentType = enumGarmentType.Swimwear        'Set garment type to swimwear
          LoadFormControlArrays()
          frmSwimwear.MdiParent = frmMain
          frmSwimwear.WindowState = FormWindowState.Maximized
          frmSwimwear.Show()


        Case "frmSkirts"
          gsFormFlag = "frmSkirts"
          giGarmentType = enumGarmentType.Skirts          'Set garment type to skirts
          LoadFormControlArrays()
          frmSkirts.MdiParent = frmMain
          frmSkirts.WindowState = FormWindowState.Maximized
          frmSkirts.Show()


        Case "frmAccessories"
          gsFormFlag = "frmAccessories"
          giGarmentType = enumGarmentType.Accessories     'Set garment type to accessories
          LoadFormControlArrays()
          frmAccessories.MdiParent = frmMain
          frmAccessories.WindowState = FormWindowState.Maximized
          frmAccessories.Show()


        Case "frmInfants"
          gsFormFlag = "frmInfants"
          giGarmentType = enumGarmentType.Infants          'Set garment type to infant
          LoadFormControlArrays()
          frmInfants.WindowState = FormWindowState.Maximized
          frmInfants.MdiParent = frmMain
          frmInfants.Show()


        Case "frmToddlers"
          gsFormFlag = "frmToddlers"
          giGarmentType = enumGarmentType.Toddlers        'Set garment type to Toddlers
          LoadFormControlArrays()
          frmToddlers.WindowState = FormWindowState.Maximized
          frmToddlers.MdiParent = frmMain
          frmToddlers.Show()

        Case Else
          ' An unrecognised flag opens the welcome screen but leaves gsFormFlag unchanged, so
          ' RefreshForms and HideForm still act on the old value.
          frmWelcome.MdiParent = frmMain
          frmWelcome.WindowState = FormWindowState.Maximized
          frmWelcome.Show()

      End Select

      ' Tooltips and refresh run after every case, including the fallback. An exception in any
      ' case skips them and goes to GeneralError.
      SetToolTips()
      RefreshForms()

    Catch ex As Exception
      Const ThisRoutine As String = NameOf(ShowForm)
      GeneralError(ThisRoutine, ex)
    End Try
  End Sub


  ''' <summary>
  '''    Method Level     :   Friend
  '''    Method Name      :   RefreshForms()
  ''' ************************************************************
  ''' <para>Comments      :   Refreshes the currently loaded form</para>
  '''  
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  Friend Sub RefreshForms()
    ' Only the flags listed here are refreshed. frmDefaults, frmStyleName, frmFullScreen,
    ' frmReprint and any unknown flag do nothing.
    Select Case gsFormFlag
      Case "frmWelcome"
        frmWelcome.Refresh()
      Case "frmReport"
        frmReport.Refresh()
      Case "frmMeasure"
        frmMeasure.Refresh()
      Case "frmPrint"
        frmPrint.Refresh()
      Case "frmSave"
        frmSave.Refresh()
      Case "frmCatalog"
        frmCatalog.Refresh()
      Case "frmSlopers"
        frmSlopers.Refresh()
      Case "frmBlouses"
        frmBlouses.Refresh()
      Case "frmDresses"
        frmDresses.Refresh()
      Case "frmJackets"
        frmJackets.Refresh()
      Case "frmJumpsuits"
        frmJumpsuits.Refresh()
      Case "frmPants"
        frmPants.Refresh()
      Case "frmSkirts"
        frmSkirts.Refresh()
      Case "frmSwimwear"
        frmSwimwear.Refresh()
      Case "frmInfants"
        frmInfants.Refresh()
      Case "frmToddlers"
        frmToddlers.Refresh()
      Case "frmAccessories"
        frmAccessories.Refresh()
    End Select
  End Sub

  ''' <summary>
  ''' Loads the control arrays depending on the garment type selected in the catalog.
  ''' </summary>
  ''' <remarks></remarks>
  Friend Sub LoadFormControlArrays()
    Try

      ' A type matching no case loads no arrays, but the guide sheet button is still hidden and
      ' the drawing targets below are still reassigned.
      Select Case giGarmentType
        Case enumGarmentType.Slopers
          modVELSANIAControlArrays.LoadSloperControlArrays()

        Case enumGarmentType.Blouses
          modVELSANIAControlArrays.LoadBlouseControlArrays()

        Case enumGarmentType.Dresses
          modVELSANIAControlArrays.LoadDressControlArrays()

        Case enumGarmentType.Jackets
          modVELSANIAControlArrays.LoadJacketControlArrays()

        Case enumGarmentType.Jumpsuits
          modVELSANIAControlArrays.LoadJumpsuitControlArrays()

        Case enumGarmentType.Pants
          modVELSANIAControlArrays.LoadPantsControlArrays()

        Case enumGarmentType.Swimwear
          modVELSANIAControlArrays.LoadSwimwearControlArrays()

        Case enumGarmentType.Skirts
          modVELSANIAControlArrays.LoadSkirtControlArrays()

        Case enumGarmentType.Accessories
          modVELSANIAControlArrays.LoadAccessoriesControlArrays()

        Case enumGarmentType.Toddlers
          modVELSANIAControlArrays.LoadToddlerControlArrays()

        Case enumGarmentType.Infants
          modVELSANIAControlArrays.LoadInfantControlArrays()

      End Select

      ' The guide sheet button may not exist yet, so it is only hidden when present.
      If Not IsNothing(tbGuideSheet) Then
        tbGuideSheet.Visibility = BarItemVisibility.Never
      End If

      ' These run after the load, so the globals pick up whatever CAD1 to CAD3 hold once the
      ' type's arrays are in place.
      gActiveCAD = CAD1
      gsDrawFrontCAD = CAD2
      gsDrawBackCAD = CAD3

    Catch ex As Exception
      Const ThisRoutine As String = NameOf(LoadFormControlArrays)
      GeneralError(ThisRoutine, ex)
    End Try
  End Sub

  ''' <summary>
  '''    Method Level     :   Public
  '''    Method Name      :   HideForm()
  ''' ************************************************************
  ''' <para>Comments      :   Hide the currently loaded form</para>
  '''  
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  Friend Sub HideForm()
    ' Hiding keeps the form instance and disposes nothing. Only the garment screens set
    ' gbHideForm.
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
      Case "frmSkirts"
        frmSkirts.Hide()
        gbHideForm = True
      Case "frmSwimwear"
        frmSwimwear.Hide()
        gbHideForm = True
      Case "frmInfants"
        frmInfants.Hide()
        gbHideForm = True
      Case "frmToddlers"
        frmToddlers.Hide()
        gbHideForm = True
      Case "frmAccessories"
        frmAccessories.Hide()
        gbHideForm = True
    End Select
  End Sub

  ''' <summary>
  '''    Method Level     :   Public
  '''    Method Name      :   UnloadPrevFormLoaded()
  ''' ************************************************************
  ''' <para>Comments      :   Unload the previously loaded form, after creating a new style</para>
  '''  
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  Friend Sub UnloadPrevFormLoaded()
    ' Works on gsPrevFormLoadedFlag, not the current flag, so the current screen stays open.
    ' frmReport has no case and is not disposed here.
    Select Case gsPrevFormLoadedFlag
      Case "frmWelcome"
        frmWelcome.Dispose()
      Case "frmMeasure"
        frmMeasure.Dispose()
      Case "frmPrint"
        frmPrint.Dispose()
      Case "frmSave"
        frmSave.Dispose()
      Case "frmCatalog"
        frmCatalog.Dispose()
      Case "frmSlopers"
        frmSlopers.Dispose()
      Case "frmBlouses"
        frmBlouses.Dispose()
      Case "frmDresses"
        frmDresses.Dispose()
      Case "frmJackets"
        frmJackets.Dispose()
      Case "frmJumpsuits"
        frmJumpsuits.Dispose()
      Case "frmPants"
        frmPants.Dispose()
      Case "frmSkirts"
        frmSkirts.Dispose()
      Case "frmSwimwear"
        frmSwimwear.Dispose()
      Case "frmInfants"
        frmInfants.Dispose()
      Case "frmToddlers"
        frmToddlers.Dispose()
      Case "frmAccessories"
        frmAccessories.Dispose()
    End Select
  End Sub

  ''' <summary>
  '''    Method Level     :   Friend
  '''    Method Name      :   UnloadForms()
  ''' ************************************************************
  ''' <para>Comments      :   Unloads the currently loaded form</para>
  '''  
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  Friend Sub UnloadForms()
    ' Measurements are reset before any form is disposed, and only when the previous screen was
    ' the measurement form.
    If gsPrevFormLoadedFlag = "frmMeasure" Then
      Call SetInitialMeasurements()
    End If
    ' After disposing the form named here, the flag is forced to frmWelcome whatever it held,
    ' including an unknown value.
    Select Case gsFormFlag
      Case "frmWelcome"
        frmWelcome.Dispose()
      Case "frmMeasure"
        frmMeasure.Dispose()
      Case "frmPrint"
        frmPrint.Dispose()
      Case "frmSave"
        frmSave.Dispose()
      Case "frmCatalog"
        frmCatalog.Dispose()
      Case "frmSlopers"
        frmSlopers.Dispose()
      Case "frmBlouses"
        frmBlouses.Dispose()
      Case "frmDresses"
        frmDresses.Dispose()
      Case "frmJackets"
        frmJackets.Dispose()
      Case "frmJumpsuits"
        frmJumpsuits.Dispose()
      Case "frmPants"
        frmPants.Dispose()
      Case "frmSkirts"
        frmSkirts.Dispose()
      Case "frmSwimwear"
        frmSwimwear.Dispose()
      Case "frmInfants"
        frmInfants.Dispose()
      Case "frmToddlers"
        frmToddlers.Dispose()
      Case "frmAccessories"
        frmAccessories.Dispose()
    End Select

    'next line is required
    'so when close the reprint and report forms can open the catalog form
    gsFormFlag = "frmWelcome"
  End Sub

  ''' <summary>
  ''' This routine will open the pattern files from the roadmap
  '''     file populated.
  ''' <para>
  ''' If a style is then opened from catalog then this
  ''' will only work if a pattern file has been saved from the lib
  ''' programme.
  ''' </para>
  ''' </summary>
  ''' <remarks></remarks>
  Friend Sub OpenPatterns()

    Try
      frmMain.Cursor = Cursors.WaitCursor

      'if open with style is enabled and the giGarmentType is 0
      'then must be loading a style directly from the workbench
      If giGarmentType = 0 And
          gbOpenWithStyle = True Then
        ' A garment type of 0 with open-with-style set falls back to the last saved garment type,
        ' so the Select below has a type to match.
        giGarmentType = udtGlobal.LastSavedGarmentType
      End If

      ' ShowForm picks the screen by gsFormFlag, so the flag must be derived from the garment type
      ' here, before any ShowForm call below. Setting only giGarmentType would open the previous
      ' screen or the welcome screen.
      gsFormFlag = GetFormNameForCreateStyle()

      Select Case giGarmentType
        Case enumGarmentType.Slopers
          ' ShowForm runs LoadFormControlArrays for this type before showing the form. The type's
          ' own Load...Controls call has to come after it. A type that matches no case opens
          ' nothing and leaves the flag set above.
          ShowForm()
          'This routine at startup only
          LoadSloperControls()


        Case enumGarmentType.Blouses
          ShowForm()
          'This routine at startup only
          LoadBlouseControls()

        Case enumGarmentType.Dresses
          ShowForm()
          'This routine at startup only
          LoadDressControls()

        Case enumGarmentType.Jackets
          ShowForm()
          'This routine at startup only
          LoadJacketControls()

        Case enumGarmentType.Jumpsuits
          ShowForm()
          'This routine at startup only
          LoadJumpsuitControls()

        Case enumGarmentType.Pants
          ShowForm()
          'This routine at startup only
          LoadPantControls()

        Case enumGarmentType.Skirts
          ShowForm()
          'This routine at startup only
          LoadSkirtControls()

        Case enumGarmentType.Swimwear
          ShowForm()
          'This routine at startup only
          LoadSwimwearControls()

        Case enumGarmentType.Infants
          ShowForm()
          'This routine at startup only
          LoadInfantControls()

        Case enumGarmentType.Toddlers
          ShowForm()
          'This routine at startup only
          LoadToddlerControls()

        Case enumGarmentType.Accessories
          ShowForm()
          'This routine at startup only
          LoadAccessoriesControls()

      End Select
    Catch ex As Exception
      Const ThisRoutine As String = NameOf(OpenPatterns)
      GeneralError(ThisRoutine, ex)
    Finally
      ' Restores the cursor even after an error. Errors raised inside ShowForm are handled there
      ' and do not reach this Catch.
      frmMain.Cursor = Cursors.Default
    End Try
  End Sub

#End Region

#Region "Private Member procedures"


#End Region

#Region "Webservice"


#End Region

End Module
