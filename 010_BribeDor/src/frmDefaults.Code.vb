' 010: 005's frmDefaults.Code.vb, with 010's factory-defaults routine (LoadFactoryDesignDefaultSettings).
''' <summary>
''' The Defaults screen (toolbar Defaults of a garment screen): shows the fit and design defaults of
''' the garment type the user came from, saves them as the chart's records, resets them to the
''' factory settings, and goes back to the garment screen.
''' </summary>
Partial Public Class frmDefaults
    ''' <summary>
    ''' Starts True and is set back to True while Load and Reset refill the controls. The Finally in
    ''' Load clears it even when loading fails.
    ''' </summary>
    Private bIsLoading As Boolean = True

    Private Sub frmDefaults_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsHelpFlag = Me.Name
            Me.Text = "Defaults - " & GetGarmentTypeName(giGarmentType)
            LoadDefaultsControlArrays()
            OpenDesignDefaultsWithSettings()
            LoadDesignDefaultEaseComboBoxes()
            LoadDesignDefaultComboBoxes()
            LoadDefaultSleevePantSettings()
            LoadDefaultShirtLengths()
            LoadFitGarmentDefaultComboBoxes()
            DisplaySummaries(2)
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' These cursors are reset in the Finally block, so they are restored whether loading
            ' succeeded or not.
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            SaveFitDefaultGlobals()
            SaveDesignDefaultGlobals()
            ' The globals are taken from the controls first. Each defaults record is then updated
            ' if one already exists and inserted otherwise.
            If CheckforFitDefaultsRecord() Then UpdateFitDefaultsRecord() Else SaveFitDefaultsRecord()
            If CheckforDesignDefaultsRecord() Then UpdateDesignDefaultsRecord() Else SaveDesignDefaultsRecord()
            DisplaySummaries(2)
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnReset_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReset.ItemClick
        ' Reset refills every control from the factory values, so the flag is raised around all
        ' three calls.
        bIsLoading = True
        LoadFactoryDesignDefaultSettings()
        ResetDesignDefaultsFormControls()
        ResetFitGarmentDefaultsFormControls()
        bIsLoading = False
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        DisplaySummaries(2)
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        ' This returns to the garment screen recorded in gsPrevFormLoadedFlag. Setting gbLoadStyle
        ' makes that screen's Load skip resetting the structures and reloading the defaults
        ' records, as frmJackets_Load does when the flag is False.
        gsFormFlag = gsPrevFormLoadedFlag
        Me.Close()
        gbLoadStyle = True
        OpenPatterns()
    End Sub
End Class
