''' <summary>
''' Drives the style catalog form: it sets which buttons are enabled as tabs change, loads a chosen
''' style with its photos and summaries, and handles the open, update, delete, print, reprint,
''' report, pattern-design and photo buttons. Most routines read and write the shared udtStyle,
''' udtLayout, udtGlobal and gb/gs globals rather than taking arguments, so udtStyle.StyleName acts
''' as the current selection that every button checks. CatalogOpenStyleRecord fills that state and
''' the form from the stored record. Routines that leave the catalog (open, done, report, reprint)
''' set form flags first and then call ShowForm, and some dispose frmCatalog. Dialogs go through
''' CustomBox, and only a reply of 2 lets a destructive or saving action go ahead.
''' </summary>
Module modCatalogForm
    ''' <summary>
    ''' Message and reply buffers are shared by every routine here, so each routine sets them again
    ''' just before it uses them.
    ''' </summary>
    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' Fixed once, when the module is first used, so gsSystemPath must already be set by then and
    ''' later changes to it are not seen.
    ''' </summary>
    Private ReadOnly sHTMLCatalog As String = gsSystemPath & "\Contents\HTML\catalog.htm"

    ''' <summary>
    ''' Opening with a style enables the action buttons and forces the list to one style. Otherwise
    ''' the saved ShowAllStyles choice is used. In both cases the style is marked active and the
    ''' expand state comes from udtGlobal.
    ''' </summary>
    Friend Sub LoadCatalogForm()
        If gbOpenWithStyle Then
            frmCatalog.btnPatterns.Enabled = True
            frmCatalog.btnUpdate.Enabled = True
            frmCatalog.btnDelete.Enabled = True
            frmCatalog.btnReport.Enabled = True
            frmCatalog.btnEmail.Enabled = True
            frmCatalog.btnPrint.Enabled = True
            frmCatalog.btnReprint.Enabled = True
            frmCatalog.btnPE.Enabled = True
            frmCatalog.chkShowAllStyles.Checked = False
        Else
            frmCatalog.chkShowAllStyles.Checked = udtShow.ShowAllStyles
        End If

        udtStyle.StyleActive = True
        frmCatalog.chkStyleActive.Checked = True

        frmCatalog.chkExpand.Checked = udtGlobal.OpenExpand
    End Sub

    ''' <summary>
    ''' Both loaded flags are cleared on every tab change, so the caller reloads the guide sheet and
    ''' yardage summary the next time they are needed.
    ''' </summary>
    Friend Sub CatalogTabPageChanged(ByVal sTabSelected As String,
                                     ByRef bGuideSheetLoaded As Boolean,
                                     ByRef bYardageSummaryLoaded As Boolean)

        bGuideSheetLoaded = False
        bYardageSummaryLoaded = False

        Try
            Select Case sTabSelected
                ' The catalog page lists all styles, so the per-style actions are turned off here.
                ' btnReprint is left as it was.
                Case "Catalog"
                    ' The HTML is only regenerated and shown when the form was opened with a
                    ' style, and only if generation produced the file.
                    If gbOpenWithStyle Then
                        GenerateCatalogHTML()
                        If IO.File.Exists(sHTMLCatalog) Then
                            frmCatalog.webCatalog.Navigate(sHTMLCatalog)
                        End If
                    End If
                    frmCatalog.btnPatterns.Enabled = False
                    frmCatalog.btnUpdate.Enabled = False
                    frmCatalog.btnDelete.Enabled = False
                    frmCatalog.btnPrint.Enabled = False
                    frmCatalog.btnReport.Enabled = False
                    frmCatalog.btnEmail.Enabled = False
                    frmCatalog.btnPE.Enabled = False

                Case "Summary"
                    ' With no style selected the buttons are left in whatever state the previous
                    ' tab set.
                    If udtStyle.StyleName <> String.Empty Then
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = True
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                    End If

                    ' Printing the summary is offered only in retail mode. In evaluation mode the
                    ' button stays disabled from the block above.
                    If udtStyle.StyleName <> String.Empty And gbRetailMode Then
                        frmCatalog.btnPrint.Enabled = True
                    End If

                ' Guide Sheet, Photos and Notes all get the same button set as Summary, except
                ' that Print is always off. Tab names not listed here change nothing but the two
                ' flags.
                Case "Guide Sheet"
                    If udtStyle.StyleName <> String.Empty Then
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = True
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                    End If

                Case "Photos"
                    If udtStyle.StyleName <> String.Empty Then
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = True
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                    End If

                Case "Notes"
                    If udtStyle.StyleName <> String.Empty Then
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = True
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                    End If
            End Select

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the form and the style fields, loads the fit and design defaults for giGarmentType,
    ''' and then loads the style record. The order matters because the photo, note and description
    ''' values read later come from that record. The flag is set only if DisplaySummaries returns
    ''' without an exception.
    ''' </summary>
    Friend Sub CatalogOpenStyleRecord(ByRef bSummaryLoaded As Boolean)
        Dim sPath As String = gsSystemPath & "\" & GetGarmentTypeName(giGarmentType) & "\Photos\"

        Try
            ' Pending window messages are processed before the wait cursor is shown, and the
            ' Finally block always restores the cursor.
            Application.DoEvents()
            frmMain.Cursor = Cursors.WaitCursor

            ' These fields are blanked first, so a previous style's photo names, notes or
            ' description stay gone unless the load sets them again.
            udtStyle.StylePic = String.Empty
            udtStyle.Description = String.Empty
            udtStyle.FrontView = String.Empty
            udtStyle.SideView = String.Empty
            udtStyle.BackView = String.Empty
            udtStyle.Notes = String.Empty

            frmCatalog.txtStyleDescription.Text = String.Empty
            frmCatalog.txtNotes.Text = String.Empty

            frmCatalog.picFront.Image = Nothing
            frmCatalog.picSide.Image = Nothing
            frmCatalog.picBack.Image = Nothing

            CAD2.ClearDrawing()
            CAD2.RedrawTool()
            CAD3.ClearDrawing()
            CAD3.RedrawTool()

            LoadFitDefaultsRecord(giGarmentType)

            LoadDesignDefaultsRecord(giGarmentType)

            LoadStyleRecord()

            LoadDrawingSymbolFiles()

            frmCatalog.chkStyleActive.Checked = udtStyle.StyleActive

            ' Each photo loads only when its stored name is non-empty and the file exists in the
            ' garment type's Photos folder, so a missing image leaves its box empty instead of
            ' raising an error.
            If udtStyle.FrontView <> String.Empty Then
                If IO.File.Exists(sPath & udtStyle.FrontView) Then
                    frmCatalog.picFront.Load(IO.Path.GetFullPath(sPath & udtStyle.FrontView))
                End If
            End If

            If udtStyle.BackView <> String.Empty Then
                If IO.File.Exists(sPath & udtStyle.BackView) Then
                    frmCatalog.picBack.Load(IO.Path.GetFullPath(sPath & udtStyle.BackView))
                End If
            End If

            If udtStyle.SideView <> String.Empty Then
                If IO.File.Exists(sPath & udtStyle.SideView) Then
                    frmCatalog.picSide.Load(IO.Path.GetFullPath(sPath & udtStyle.SideView))
                End If
            End If

            DisplaySummaries(1)
            bSummaryLoaded = True

            If udtStyle.Notes <> String.Empty Then
                frmCatalog.txtNotes.Text = udtStyle.Notes
            End If

            If udtStyle.Description <> String.Empty Then
                frmCatalog.txtStyleDescription.Text = udtStyle.Description
            End If

            frmCatalog.btnPatterns.Enabled = True
            frmCatalog.btnUpdate.Enabled = True
            frmCatalog.btnDelete.Enabled = True
            frmCatalog.btnReport.Enabled = True
            frmCatalog.btnEmail.Enabled = True

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Flags are set before the catalog is disposed and the patterns are opened.
    ''' ResetStyleName(False) runs last, after OpenPatterns has used the current style.
    ''' </summary>
    Friend Sub CatalogOpenBtn()
        If udtStyle.StyleName = String.Empty Then
            sMsg = "Please select a style to open."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        gbLoadStyle = True
        gbHideForm = False
        gbOpenStyle = False

        frmCatalog.Dispose()

        UpdateSettings()
        OpenPatterns()

        ResetStyleName(False)
    End Sub

    Friend Sub CatalogDeleteBtn()
        Dim sFile As String
        Dim sFolder As String
        Dim sPath As String

        Try
            ' Nothing happens without a selected style or without a reply of 2 to the
            ' confirmation.
            If udtStyle.StyleName = String.Empty Then Exit Sub

            sMsg = "All pattern files, summaries, and images associated with this style will be deleted.  This command CANNOT be undone. Delete style: " & udtStyle.StyleName & "?"
            iResponse = CustomBox(sMsg, 2)

            If iResponse <> 2 Then Exit Sub

            ' The images are dropped from the boxes before their files are removed.
            frmCatalog.picFront.Image = Nothing
            frmCatalog.picSide.Image = Nothing
            frmCatalog.picBack.Image = Nothing

            CAD2.ClearDrawing()
            CAD3.ClearDrawing()

            ' sFolder and sPath hold the same garment-type folder and are used interchangeably
            ' below.
            sFolder = gsSystemPath & "\" & GetGarmentTypeName(giGarmentType) & "\"

            sPath = gsSystemPath & "\" & GetGarmentTypeName(giGarmentType) & "\"

            ' Kill raises an exception if a file cannot be removed. Any such exception jumps to
            ' the Catch block, so the later deletions, the record removal and the form reset are
            ' skipped.
            sFile = sFolder & udtStyle.StyleName & ".las"
            If IO.File.Exists(sFile) Then Kill(sFile)

            sFile = sFolder & "\Images\" & udtStyle.StyleName & "_FrontView.las"
            If IO.File.Exists(sFile) Then Kill(sFile)

            sFile = sFolder & "\Images\" & udtStyle.StyleName & "_BackView.las"
            If IO.File.Exists(sFile) Then Kill(sFile)

            ' The layout swatch file named in udtLayout is removed as well. Photo and image files
            ' are skipped while FileInUse reports them open, and the other files are not checked.
            sFile = gsSystemPath & "\Layouts\Photos\" & udtLayout.Swatch
            If IO.File.Exists(sFile) And Not FileInUse(sFile) Then
                Kill(sFile)
            End If

            sFile = sPath & "\Photos\" & udtStyle.StyleName & "_FrontView.png"
            If IO.File.Exists(sFile) And Not FileInUse(sFile) Then
                Kill(sFile)
            End If

            sFile = sPath & "\Photos\" & udtStyle.StyleName & "_BackView.png"
            If IO.File.Exists(sFile) And Not FileInUse(sFile) Then
                Kill(sFile)
            End If

            sFile = sPath & "\Photos\" & udtStyle.StyleName & "_SideView.png"
            If IO.File.Exists(sFile) And Not FileInUse(sFile) Then
                Kill(sFile)
            End If

            sFile = sPath & "\" & udtStyle.StyleName & ".rtf"
            If IO.File.Exists(sFile) Then Kill(sFile)

            sFile = sPath & "\" & udtStyle.StyleName & ".docx"
            If IO.File.Exists(sFile) Then Kill(sFile)

            sFile = sPath & "\" & udtStyle.StyleName & ".pdf"
            If IO.File.Exists(sFile) Then Kill(sFile)

            sFile = sPath & "\Images\" & udtStyle.StyleName & "_Front.png"
            If IO.File.Exists(sFile) And Not FileInUse(sFile) Then Kill(sFile)

            sFile = sPath & "\Images\" & udtStyle.StyleName & "_Back.png"
            If IO.File.Exists(sFile) And Not FileInUse(sFile) Then Kill(sFile)

            ' After the files, the summary document is emptied, the database record is deleted and
            ' the style name is reset. Only then are the form and the style and layout fields
            ' cleared, so that no other view keeps showing data for the deleted style.
            rtfSummary.Document.Delete(rtfSummary.Document.Range)

            DeleteStyleRecord()

            ResetStyleName(True)

            frmCatalog.txtStyleDescription.Text = String.Empty
            frmCatalog.txtNotes.Text = String.Empty

            udtStyle.Notes = String.Empty
            udtStyle.FrontView = String.Empty
            udtStyle.SideView = String.Empty
            udtStyle.BackView = String.Empty

            udtLayout.Swatch = String.Empty
            udtLayout.FabricDesc = String.Empty

            ' The catalog HTML is rebuilt without the deleted style and the form returns to the
            ' first tab with every per-style action disabled.
            GenerateCatalogHTML()
            If IO.File.Exists(sHTMLCatalog) Then
                frmCatalog.webCatalog.Navigate(sHTMLCatalog)
            End If

            frmCatalog.tabAll.SelectedTabPage = frmCatalog.tabAll.TabPages(0)

            frmCatalog.btnPatterns.Enabled = False
            frmCatalog.btnUpdate.Enabled = False
            frmCatalog.btnDelete.Enabled = False
            frmCatalog.btnPrint.Enabled = False
            frmCatalog.btnReport.Enabled = False
            frmCatalog.btnEmail.Enabled = False
            frmCatalog.btnPE.Enabled = False
        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Configuration is saved and the welcome form is shown before the catalog is disposed.
    ''' </summary>
    Friend Sub CatalogDoneBtn()
        gbOpenStyle = False
        gbHideForm = False

        UpdateConfigSettings()

        gsFormFlag = "frmWelcome"
        ShowForm()

        frmCatalog.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the style to open and the CAD save path into the settings before launching the pattern
    ''' design program. Evaluation mode always opens the demo blouse, and retail mode opens the
    ''' selected style.
    ''' </summary>
    Friend Sub CatalogPEBtn()
        Try

            udtGlobal.OpenPDS = True

            udtFilePaths.LastCADSavePath = gsSystemPath & "\" & GetGarmentTypeName(giGarmentType) & "\"

            Select Case gbRetailMode
                Case False
                    udtGlobal.OpenStyleName = "PEDemo_Blouse"

                Case True
                    udtGlobal.OpenStyleName = udtStyle.StyleName

                    ' In retail mode, if the pattern design program is already running, the user
                    ' is asked to close it and nothing is saved or launched.
                    If CheckIfRunning("CameoPDS8") Then
                        sMsg = "The Cameo Pattern Design module is already open.  Close the Pattern Design before trying to open this file."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If
            End Select

            UpdateSettings()
            UpdateConfigSettings()

            ' If the executable is missing, the settings are still written but nothing starts and
            ' no message is shown.
            If IO.File.Exists(gsSystemPath & "\CameoPDS8.exe") Then
                Process.Start(gsSystemPath & "\CameoPDS8.exe")
            End If
        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The style name is captured up front and written back after the refresh calls, so the
    ''' selection the user updated stays current.
    ''' </summary>
    Friend Sub CatalogUpdateBtn(ByRef bSummaryLoaded As Boolean)
        Dim sStyleName As String = udtStyle.StyleName

        Try
            ' The active flag is copied from the checkbox before the confirmation, so it stays
            ' changed in udtStyle even if the user declines the update.
            udtStyle.StyleActive = frmCatalog.chkStyleActive.Checked

            sMsg = "Update " & udtStyle.StyleName & "?"
            iResponse = CustomBox(sMsg, 2)

            If iResponse <> 2 Then Exit Sub

            udtStyle.Notes = frmCatalog.txtNotes.Text
            udtStyle.Description = frmCatalog.txtStyleDescription.Text

            ' Tech drawings are saved only in retail mode. The record update, the nav bar reload
            ' and the summary refresh run in both modes.
            If gbRetailMode Then
                SaveStyleTechDrawings()
            End If

            UpdateStyleRecord()
            LoadCatalogStylesNavBar()
            DisplaySummaries(1)
            bSummaryLoaded = True

            sMsg = "This style has been updated."
            CustomBox(sMsg, 1)

            ' This restore does not run if any step above raised an exception.
            udtStyle.StyleName = sStyleName

        Catch ex As Exception
            frmMain.Cursor = Cursors.Default
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Printing is blocked outside retail mode. Otherwise the summary is printed through
    ''' ctrlPrintLink.
    ''' </summary>
    Friend Sub CatalogPrintSummaryBtn()
        If Not gbRetailMode Then
            sMsg = "This program is running in evaluation mode.  Printing has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        PrintRTFDocument(True, ctrlPrintLink)
    End Sub

    ''' <summary>
    ''' Needs retail mode and at least one saved layout in gsReprintsPath. The current form flag is
    ''' kept in gsPrevFormLoadedFlag before switching to the reprint form.
    ''' </summary>
    Friend Sub CatalogRePrintBtn()
        If Not gbRetailMode Then
            sMsg = "This program is running in evaluation mode.  This feature is not available."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If IsFolderEmpty(gsReprintsPath) Then
            sMsg = "There are no saved print layouts to reprint."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        HideForm()
        gsPrevFormLoadedFlag = gsFormFlag
        gsFormFlag = "frmReprint"
        ShowForm()
    End Sub

    Friend Sub CatalogReportBtn()
        If udtStyle.StyleName = String.Empty Then
            sMsg = "Please select a style summary to edit."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' Pending messages are processed before the catalog is disposed. The footer carries the
        ' style name into the report form.
        System.Windows.Forms.Application.DoEvents()
        frmCatalog.Dispose()

        gsReportName = gsSummaryRTF
        ' The report editor shows and saves the style's summary, as 005's catalogue has it.
        gsReportDocLoad = gsReportName
        gsReportDocSave = gsReportDocLoad
        gsFooter = udtStyle.StyleName
        gsFormFlag = "frmReport"

        ShowForm()
    End Sub

    ''' <summary>
    ''' The button's Tag selects the slot: 1 is the front view, 2 the back view and 3 the side view.
    ''' The stored name is always StyleName plus the view suffix plus .png, whatever type of file
    ''' was picked. For example, style A12 with Tag 2 becomes A12_BackView.png in the garment type's
    ''' Photos folder.
    ''' </summary>
    Friend Sub CatalogOpenPhotoBtn(ByVal sender As Object)
        Dim sPhoto As String
        Dim sPicName As String = ""
        Dim sPath As String = gsSystemPath & "\" & GetGarmentTypeName(giGarmentType) & "\Photos\"

        Try
            Dim sExtension As String
            Dim iSelectedIndex As Integer

            ' A Tag that is not numeric makes CInt throw, and that is reported through
            ' GeneralError.
            iSelectedIndex = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

            frmCatalog.CD1.DefaultExt = ".bmp"
            frmCatalog.CD1.Filter = "Bitmap (*.bmp)|*.bmp|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG"
            frmCatalog.CD1.AddExtension = True
            frmCatalog.CD1.FileName = String.Empty

            If frmCatalog.CD1.ShowDialog = DialogResult.OK Then
                sPhoto = frmCatalog.CD1.FileName
                sExtension = ".png"

                If sPhoto <> String.Empty Then
                    ' For a Tag outside 1 to 3, no style field is set and sPicName stays empty
                    ' when OpenPhoto is called.
                    Select Case iSelectedIndex
                        Case 1
                            sPicName = udtStyle.StyleName & "_FrontView" & sExtension
                            udtStyle.FrontView = sPicName

                        Case 2
                            sPicName = udtStyle.StyleName & "_BackView" & sExtension
                            udtStyle.BackView = sPicName

                        Case 3
                            sPicName = udtStyle.StyleName & "_SideView" & sExtension
                            udtStyle.SideView = sPicName
                    End Select


                    OpenPhoto(iSelectedIndex, sPath, sPicName, sPhoto)

                    ' Marks this slot as changed and refreshes the summary so that the new photo
                    ' appears in it.
                    gbUpdateStylePhoto(iSelectedIndex) = True

                    DisplaySummaries(1)
                End If
            End If

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Confirms before anything is touched. The Tag then picks the slot, using the same 1 front, 2
    ''' back and 3 side mapping as the open button.
    ''' </summary>
    Friend Sub CatalogClearPhotoBtn(ByVal sender As Object)
        Dim iSelectedIndex As Integer
        Dim sPath As String = gsSystemPath & "\" & GetGarmentTypeName(giGarmentType) & "\Photos\"

        Try
            sMsg = "This command cannot be undone. Clear photo?"
            iResponse = CustomBox(sMsg, 2)

            If iResponse <> 2 Then Exit Sub

            iSelectedIndex = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

            Select Case iSelectedIndex
                Case 1
                    frmCatalog.picFront.Image = Nothing
                    ' If the stored name is empty, the path is just the Photos folder, and
                    ' File.Exists returns False for a folder, so nothing is deleted.
                    If IO.File.Exists(sPath & udtStyle.FrontView) Then
                        IO.File.Delete(sPath & udtStyle.FrontView)
                    End If
                    udtStyle.FrontView = String.Empty
                    ' The copy of the image held in picPhoto for the same slot is cleared as well.
                    picPhoto(1).Image = Nothing

                Case 2
                    frmCatalog.picBack.Image = Nothing
                    If IO.File.Exists(sPath & udtStyle.BackView) Then
                        IO.File.Delete(sPath & udtStyle.BackView)
                    End If
                    udtStyle.BackView = String.Empty
                    picPhoto(2).Image = Nothing

                Case 3
                    frmCatalog.picSide.Image = Nothing
                    If IO.File.Exists(sPath & udtStyle.SideView) Then
                        IO.File.Delete(sPath & udtStyle.SideView)
                    End If
                    udtStyle.SideView = String.Empty
                    picPhoto(3).Image = Nothing
            End Select

            ' Marks the slot as changed so the cleared photo is handled when the style is next
            ' saved.
            gbUpdateStylePhoto(iSelectedIndex) = True

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

End Module
