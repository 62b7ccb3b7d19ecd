' Runs the catalog form. It sets which action buttons are enabled as the form loads and as tabs
' change, and it opens a selected style by resetting its fields, reading defaults and the style
' record, then filling photos, summaries, notes and description. It also handles the form's
' buttons: open, delete, done, launching the pattern design executable, update, print, reprint,
' report, and adding or clearing photos. State is shared through global records such as udtStyle,
' udtLayout and udtGlobal and flags such as gbOpenWithStyle and gbRetailMode, and an empty
' udtStyle.StyleName stands for no selected style, which blocks most actions. Several handlers
' dispose frmCatalog and then switch forms by setting gsFormFlag and calling ShowForm.
Imports System.IO
Imports System.Math
Imports System.Reflection

Module modCatalogForm

    ''' <summary>
    ''' Scratch text for prompts; each handler sets it before calling CustomBox, so it carries
    ''' nothing from one handler to the next.
    ''' </summary>
    Private sMsg As String
    ''' <summary>
    ''' Holds the last CustomBox result; confirming handlers go on only when it equals 2, and any
    ''' other value returns without changes.
    ''' </summary>
    Private iResponse As Integer
    ''' <summary>
    ''' Computed once when the module is first used, so it keeps the gsSystemPath value of that
    ''' moment; every navigation to it is guarded by File.Exists, so a missing page leaves the
    ''' browser control as it was.
    ''' </summary>
    Private ReadOnly sHTMLCatalog As String = gsSystemPath & "\Contents\HTML\catalog.htm"

    ''' <summary>
    ''' Sets the catalog form's starting state. With gbOpenWithStyle a style is already chosen, so
    ''' the style actions start enabled and the show-all filter is off; otherwise the filter follows
    ''' the saved udtShow setting and the buttons are not touched here.
    ''' </summary>
    Friend Sub LoadCatalogForm()

        ' If open directly with selected style.

        If gbOpenWithStyle = True Then

            ' Turn on update buttons if open directly with a style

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

        ' The active flag and its check box start True on every load; CatalogOpenStyleRecord later
        ' replaces both with the value from the loaded record.
        udtStyle.StyleActive = True
        frmCatalog.chkStyleActive.Checked = True
        frmCatalog.chkExpand.Checked = udtGlobal.OpenExpand

        ' Show save buttons if in development mode.

        If gbReleaseMode = True Then Exit Sub

        ' Reached only when gbReleaseMode is False; in release mode the early exit leaves the
        ' three save buttons with whatever visibility they already had.
        frmCatalog.btnSave1.Visible = True
        frmCatalog.btnSave2.Visible = True
        frmCatalog.btnSave3.Visible = True

    End Sub

    ''' <summary>
    ''' Adjusts the action buttons to the tab named by sTabSelected. Both ByRef flags are cleared
    ''' first on every call, so any tab switch marks the guide sheet and yardage summary as not
    ''' loaded; a name matching no case changes nothing else.
    ''' </summary>
    Friend Sub CatalogTabPageChanged(ByVal sTabSelected As String, ByRef bGuideSheetLoaded As Boolean,
                               ByRef bYardageSummaryLoaded As Boolean)

        bGuideSheetLoaded = False
        bYardageSummaryLoaded = False

        Try

            Select Case sTabSelected

                Case "Catalog"

                    ' The Catalog tab rebuilds and shows the HTML page only when the form was
                    ' opened with a style; the buttons below are disabled in either case, while
                    ' btnReprint is left as it is.
                    If gbOpenWithStyle = True Then

                        GenerateCatalogHTML()

                        If File.Exists(sHTMLCatalog) Then frmCatalog.webCatalog.Navigate(sHTMLCatalog)

                    End If

                    ' Disable update buttons

                    frmCatalog.btnPatterns.Enabled = False
                    frmCatalog.btnUpdate.Enabled = False
                    frmCatalog.btnDelete.Enabled = False
                    frmCatalog.btnPrint.Enabled = False
                    frmCatalog.btnReport.Enabled = False
                    frmCatalog.btnEmail.Enabled = False
                    frmCatalog.btnPE.Enabled = False

                Case "Summary"

                    ' On the Summary, Photos and Notes tabs an empty StyleName means no style is
                    ' selected, and the buttons then keep the state the previous tab left, such as
                    ' all disabled after the Catalog tab.
                    If udtStyle.StyleName <> String.Empty Then
                        ' Turn on update buttons

                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = True
                        frmCatalog.btnDelete.Enabled = True
                        ' With a style selected, print is switched off here and turned back on
                        ' below only in retail mode; for example, with gbRetailMode False it stays
                        ' disabled.
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                    End If

                    ' Enable print button for summary

                    If udtStyle.StyleName <> String.Empty And gbRetailMode = True Then
                        frmCatalog.btnPrint.Enabled = True
                    End If

                Case "Photos"

                    If udtStyle.StyleName <> String.Empty Then
                        ' Turn on update buttons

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
                        ' Turn on update buttons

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

            ' The method name is passed to GeneralError so the report shows where the failure came
            ' from.
            Dim sMod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the selected style and fills the form from it. sImagePath is relative, built from the
    ''' garment type folder name, so File.Exists and GetFullPath resolve it against the current
    ''' directory.
    ''' </summary>
    Friend Sub CatalogOpenStyleRecord(ByRef bSummaryLoaded As Boolean)

        Dim sImagePath As String = GetGarmentTypeName(giGarmentType) & "\Photos\"

        Try

            ' Lets pending UI messages run so the form repaints before the wait cursor is set and
            ' the slower loading begins.
            Application.DoEvents()
            frmMain.Cursor = Cursors.WaitCursor

            ' Clearing these first means the checks below see empty fields unless LoadStyleRecord
            ' sets them, instead of values from a previously opened style.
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

            ' Read pattern and document database records

            LoadFitDefaultsRecord(giGarmentType)
            LoadDesignDefaultsRecord(giGarmentType)
            LoadShellDefaultsRecord()

            LoadStyleRecord()

            LoadDrawingSymbolFiles()

            ' The check box now reflects the loaded record's active flag, replacing the True set
            ' by LoadCatalogForm.
            frmCatalog.chkStyleActive.Checked = udtStyle.StyleActive

            ' Load front photo

            If udtStyle.FrontView <> String.Empty Then
                ' A photo loads only when its field names a file that exists; otherwise its
                ' picture box stays empty from the reset above. GetFullPath turns the relative
                ' path into an absolute one for Load.
                If File.Exists(sImagePath & udtStyle.FrontView) Then
                    frmCatalog.picFront.Load(System.IO.Path.GetFullPath(sImagePath & udtStyle.FrontView))
                End If
            End If

            ' Load back photo

            If udtStyle.BackView <> String.Empty Then
                If File.Exists(sImagePath & udtStyle.BackView) Then
                    frmCatalog.picBack.Load(System.IO.Path.GetFullPath(sImagePath & udtStyle.BackView))
                End If
            End If

            ' Load side photo

            If udtStyle.SideView <> String.Empty Then
                If File.Exists(sImagePath & udtStyle.SideView) Then
                    frmCatalog.picSide.Load(System.IO.Path.GetFullPath(sImagePath & udtStyle.SideView))
                End If
            End If

            ' Enable accessory options if styles 3 and 4

            If giGarmentType = 9 Then EnableAccessoriesForSummary()

            ' Get new parameters, display summary tab and load summary.

            DisplaySummaries(1)

            ' Set only after DisplaySummaries returns; an exception before this point leaves the
            ' caller's flag unchanged.
            bSummaryLoaded = True

            ' Load notes.

            If udtStyle.Notes <> String.Empty Then frmCatalog.txtNotes.Text = udtStyle.Notes

            ' Load Description

            If udtStyle.Description <> String.Empty Then frmCatalog.txtStyleDescription.Text = udtStyle.Description

            ' Enable buttons if style record, not preview.

            frmCatalog.btnPatterns.Enabled = True
            ' Only these five buttons are enabled here; print and btnPE keep their current state.
            frmCatalog.btnUpdate.Enabled = True
            frmCatalog.btnDelete.Enabled = True
            frmCatalog.btnReport.Enabled = True
            frmCatalog.btnEmail.Enabled = True

        Catch ex As Exception
            ' Log error
            Dim sMod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        Finally
            ' Runs on success and on failure, so the wait cursor set above never stays on.
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Hands the selected style to OpenPatterns. The flags are set and the catalog form disposed
    ''' before UpdateSettings and OpenPatterns run, and ResetStyleName(False) comes last, after
    ''' OpenPatterns returns.
    ''' </summary>
    Friend Sub CatalogOpenBtn()

        ' Check for style selection.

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

    ''' <summary>
    ''' Deletes every file tied to the selected style, then its summary document and database
    ''' record, then resets the form. Nothing happens when no style is selected, and only a
    ''' confirmation response of 2 proceeds.
    ''' </summary>
    Friend Sub CatalogDeleteBtn()

        ' Delete pattern and images.

        Dim sImagePath As String
        Dim sVirtualPath As String

        Try

            If udtStyle.StyleName <> String.Empty Then
                sMsg = "All pattern files, summaries, and images associated with this style will be deleted.  " &
                   "This command CANNOT be undone. Delete style: " & udtStyle.StyleName & "?"
                iResponse = CustomBox(sMsg, 2)

                If iResponse <> 2 Then Exit Sub

                ' The picture boxes and both drawings are cleared before any deletion; image files
                ' that FileInUse reports as in use are skipped rather than deleted.
                frmCatalog.picFront.Image = Nothing
                frmCatalog.picSide.Image = Nothing
                frmCatalog.picBack.Image = Nothing

                CAD2.ClearDrawing()
                CAD3.ClearDrawing()

                ' Pattern and drawing files sit under the pattern folder, photos, documents and
                ' images under the garment type folder, and the swatch under the system
                ' Layouts\Photos folder.
                Dim sPatternFilesPath As String = GetFilePathForPatterns(giGarmentType) & "\"

                sImagePath = GetGarmentTypeName(giGarmentType) & "\"
                sVirtualPath = gsSystemPath & "\Layouts\Photos\"

                ' Delete files

                If File.Exists(sPatternFilesPath & udtStyle.StyleName & ".pat") Then
                    ' Kill raises an error when it cannot remove the file; any exception jumps to
                    ' the handler and skips the remaining files, the record deletion and the form
                    ' reset.
                    Kill(sPatternFilesPath & udtStyle.StyleName & ".pat")
                End If

                Dim sFileName As String

                sFileName = (sPatternFilesPath & "\Images\" & udtStyle.StyleName & "_FrontView.tdr")

                If File.Exists(sFileName) Then
                    Kill(sFileName)
                End If

                sFileName = sPatternFilesPath & "\Images\" & udtStyle.StyleName & "_BackView.tdr"

                If File.Exists(sFileName) Then
                    Kill(sFileName)
                End If

                ' With an empty Swatch the path is the folder itself, which File.Exists rejects,
                ' so nothing is deleted.
                sFileName = sVirtualPath & udtLayout.Swatch

                If File.Exists(sFileName) And Not FileInUse(sFileName) Then
                    Kill(sFileName)
                End If

                sFileName = sImagePath & "\Photos\" & udtStyle.StyleName & "_FrontView.png"

                If File.Exists(sFileName) And Not FileInUse(sFileName) Then
                    Kill(sFileName)
                End If

                sFileName = sImagePath & "\Photos\" & udtStyle.StyleName & "_BackView.png"

                If File.Exists(sFileName) And Not FileInUse(sFileName) Then
                    Kill(sFileName)
                End If

                sFileName = sImagePath & "\Photos\" & udtStyle.StyleName & "_SideView.png"

                If File.Exists(sFileName) And Not FileInUse(sFileName) Then
                    Kill(sFileName)
                End If

                ' The .rtf, .docx and .pdf documents are deleted without the in-use check that the
                ' images get.
                sFileName = sImagePath & "\" & udtStyle.StyleName & ".rtf"

                If File.Exists(sFileName) Then
                    Kill(sFileName)
                End If

                sFileName = sImagePath & "\" & udtStyle.StyleName & ".docx"

                If File.Exists(sFileName) Then
                    Kill(sFileName)
                End If

                sFileName = sImagePath & "\" & udtStyle.StyleName & ".pdf"

                If File.Exists(sFileName) Then
                    Kill(sFileName)
                End If

                sFileName = sImagePath & "\Images\" & udtStyle.StyleName & "_Front.png"

                If File.Exists(sFileName) And Not FileInUse(sFileName) Then
                    Kill(sFileName)
                End If

                sFileName = sImagePath & "\Images\" & udtStyle.StyleName & "_Back.png"

                If File.Exists(sFileName) And Not FileInUse(sFileName) Then
                    Kill(sFileName)
                End If

                ' Clear summary document

                rtfSummary.Document.Delete(rtfSummary.Document.Range)

                ' Delete database record

                DeleteStyleRecord()

                ' Clear photos 

                ResetStyleName(True)

                ' The text boxes and the photo and swatch fields are emptied so the deleted
                ' style's values are neither shown nor reused.
                frmCatalog.txtStyleDescription.Text = String.Empty
                frmCatalog.txtNotes.Text = String.Empty

                udtStyle.Notes = String.Empty
                udtStyle.FrontView = String.Empty
                udtStyle.SideView = String.Empty
                udtStyle.BackView = String.Empty
                udtLayout.Swatch = String.Empty
                udtLayout.FabricDesc = String.Empty

                ' Rebuilt after the record deletion, so the page is generated without the deleted
                ' record.
                GenerateCatalogHTML()

                If File.Exists(sHTMLCatalog) Then frmCatalog.webCatalog.Navigate(sHTMLCatalog)

                ' Return to first screen of catalog

                frmCatalog.tabAll.SelectedTabPage = frmCatalog.tabAll.TabPages(0)

                ' Disable buttons if deleted.

                frmCatalog.btnPatterns.Enabled = False
                ' With the style gone, the action buttons are disabled to match the Catalog tab,
                ' which is now shown.
                frmCatalog.btnUpdate.Enabled = False
                frmCatalog.btnDelete.Enabled = False
                frmCatalog.btnPrint.Enabled = False
                frmCatalog.btnReport.Enabled = False
                frmCatalog.btnEmail.Enabled = False
                frmCatalog.btnPE.Enabled = False

            End If

        Catch ex As Exception
            ' Log error
            Dim sMod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The welcome form is shown through ShowForm before the catalog form is disposed.
    ''' </summary>
    Friend Sub CatalogDoneBtn()

        ' Return to  previous section.

        gbOpenStyle = False
        gbHideForm = False
        gsFormFlag = "frmWelcome"
        ShowForm()

        frmCatalog.Dispose()

    End Sub

    ''' <summary>
    ''' Launches the pattern design executable from the system folder. bEvalMode holds gbRetailMode:
    ''' when False a fixed demo style name is passed through udtGlobal and the running-process check
    ''' is skipped; when True the selected style is passed and the launch is refused if that process
    ''' is already running.
    ''' </summary>
    Friend Sub CatalogPEBtn()

        Dim bEvalMode As Boolean
        bEvalMode = gbRetailMode

        Try

            udtGlobal.OpenPDS = True

            ' Return to  previous section.

            udtFilePaths.LastCADSavePath = GetFilePathForPatterns(giGarmentType) & "\"

            Select Case bEvalMode

                Case False

                    udtGlobal.OpenStyleName = "Cameo_Demo_Bodice"

                Case True

                    udtGlobal.OpenStyleName = udtStyle.StyleName

                    ' Check if applicaiton is already running

                    If CheckIfRunning("CameoPDS8") Then
                        sMsg = "The Cameo Pattern Design module is already open.  Close Pattern Design before trying to open this file."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If

            End Select

            ' Settings are written before the executable starts; if the executable file is
            ' missing, nothing is started and no message is shown.
            UpdateSettings()
            UpdateConfigSettings()

            If File.Exists(gsSystemPath & "\CameoPDS8.exe") Then Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoPDS8.exe"))

        Catch ex As Exception
            ' Log error
            Dim sMod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the form's edits to the selected style after confirmation, then refreshes the nav bar
    ''' and summaries. The name captured on entry is restored after the success message, so whatever
    ''' the refresh calls leave in udtStyle.StyleName is replaced by the original.
    ''' </summary>
    Friend Sub CatalogUpdateBtn(ByRef bSummaryLoaded As Boolean)

        Dim sTempStyleName As String = udtStyle.StyleName

        Try

            ' Read before the prompt, so StyleActive takes the check box value even when the
            ' update is declined; notes and description are copied only after confirmation.
            udtStyle.StyleActive = frmCatalog.chkStyleActive.Checked

            sMsg = "Update " & udtStyle.StyleName & "?"
            iResponse = CustomBox(sMsg, 2)

            If iResponse <> 2 Then Exit Sub

            udtStyle.Notes = frmCatalog.txtNotes.Text
            udtStyle.Description = frmCatalog.txtStyleDescription.Text
            UpdateStyleRecord()

            ' Update style names.

            LoadCatalogStylesNavBar()

            ' Enable accessory options if styles 3 and 4

            If giGarmentType = 9 Then EnableAccessoriesForSummary()

            ' Update summary

            DisplaySummaries(1)
            ' Set only after the summary display succeeds.
            bSummaryLoaded = True

            sMsg = "This style has been updated."
            CustomBox(sMsg, 1)

            udtStyle.StyleName = sTempStyleName

        Catch ex As Exception
            frmMain.Cursor = Cursors.Default
            ' Log error
            Dim sMod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Printing is refused outside retail mode; otherwise the summary is printed through
    ''' PrintRTFDocument with ctrlPrintLink.
    ''' </summary>
    Friend Sub CatalogPrintSummaryBtn()

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  Printing has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        PrintRTFDocument(True, ctrlPrintLink)

    End Sub

    ''' <summary>
    ''' Two guards come before the form switch, retail mode and a non-empty reprints folder; each
    ''' failure shows a message and returns.
    ''' </summary>
    Friend Sub CatalogRePrintBtn()

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature is not available."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If IsFolderEmpty(gsReprintsPath) Then
            sMsg = "There are no saved print layouts to reprint."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' Reprint style set ups.

        HideForm()
        ' The current form flag is saved as the previous one before gsFormFlag is overwritten, so
        ' that value is kept.
        gsPrevFormLoadedFlag = gsFormFlag
        gsFormFlag = "frmReprint"
        ShowForm()

    End Sub

    ''' <summary>
    ''' Opens the selected style's summary document in the report form. The catalog form is disposed
    ''' before the report globals are set and ShowForm is called.
    ''' </summary>
    Friend Sub CatalogReportBtn()

        ' Prepare style summary to edit.

        If udtStyle.StyleName = String.Empty Then
            sMsg = "Please select a style summary to edit."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        Application.DoEvents()

        frmCatalog.Dispose()

        gsReportName = udtStyle.StyleName
        ' Load and save use the same file, so edits overwrite it. For example, style "Wrap" gives
        ' <summaries path>\Wrap.docx (as frmSave writes it).
        gsReportDocLoad = GetFilePathForSummaries(giGarmentType) & "\" & gsReportName & ".docx"
        gsReportDocSave = gsReportDocLoad
        ' The style name also serves as the report footer.
        gsFooter = udtStyle.StyleName

        gsFormFlag = "frmReport"
        ShowForm()

    End Sub

    ''' <summary>
    ''' Copies a chosen image into the garment type's Photos folder under a name built from the
    ''' style and the button. The button's Tag selects the slot: 1 front, 2 back, 3 side.
    ''' </summary>
    Friend Sub CatalogOpenPhotoBtn(ByVal sender As Object)

        ' Open photos and create bit map files.

        Dim sImagePath As String
        Dim sFileType As String
        Dim sNewFileName As String = ""
        Dim sFileName As String

        sImagePath = GetGarmentTypeName(giGarmentType) & "\Photos\"

        Try
            Dim iPhotoBtnNumber As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

            frmCatalog.CD1.DefaultExt = ".png"
            frmCatalog.CD1.Filter = "PNG (*.png)|*.png|Bitmap (*.bmp)|*.bmp|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG"
            frmCatalog.CD1.AddExtension = True

            frmCatalog.CD1.FileName = String.Empty

            If frmCatalog.CD1.ShowDialog = DialogResult.OK Then

                sFileName = frmCatalog.CD1.FileName
                ' This value is fixed, so the new name always ends in .png whatever type was
                ' picked; for style Wrap and a JPG on button 2 the name is Wrap_BackView.png.
                sFileType = ".png"

                ' Check file size

                Dim dFileSize As Double = GetSizeKB(sFileName)

                ' Files above 1100 KB are refused: 1050 KB passes, while 1200 KB shows the message
                ' and returns with udtStyle unchanged.
                If dFileSize > 1100 Then

                    sMsg = "The file size for this image is " & CInt(dFileSize) & " KB.  This image file is too large." & vbNewLine & vbNewLine
                    sMsg &= "File sizes for images should be no larger than 1000 KB (10 MB) for best performance." & vbNewLine & vbNewLine
                    sMsg &= "Please see the article Editing Digital Photographs on the Home screen Article tab for how to resize (scale) images."
                    CustomBox(sMsg, 1)

                    Exit Sub

                End If

                If sFileName <> String.Empty Then

                    ' Create image file with new name and filetype
                    Select Case iPhotoBtnNumber
                        Case 1
                            sNewFileName = udtStyle.StyleName & "_FrontView" & sFileType
                            udtStyle.FrontView = sNewFileName
                        Case 2
                            sNewFileName = udtStyle.StyleName & "_BackView" & sFileType
                            udtStyle.BackView = sNewFileName

                        Case 3
                            sNewFileName = udtStyle.StyleName & "_SideView" & sFileType
                            udtStyle.SideView = sNewFileName

                    End Select

                    ' OpenPhoto gets the slot number, destination folder, new name and source
                    ' path, and the slot's gbUpdateStylePhoto entry is set next. A Tag outside 1
                    ' to 3 matches no case, so OpenPhoto receives an empty new name and no
                    ' udtStyle field changes.
                    OpenPhoto(iPhotoBtnNumber, sImagePath, sNewFileName, sFileName)

                    ' Update style photo.

                    gbUpdateStylePhoto(iPhotoBtnNumber) = True

                    ' Enable accessory options if styles 3 and 4

                    If giGarmentType = 9 Then EnableAccessoriesForSummary()

                    ' Display summary

                    DisplaySummaries(1)

                End If

            End If

        Catch ex As Exception
            ' Log error
            Dim sMod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes one photo after confirmation. The Tag selects front, back or side, and the form's
    ''' picture box, the file, the udtStyle field and the matching picPhoto entry are all cleared
    ''' before the slot's gbUpdateStylePhoto flag is set.
    ''' </summary>
    Friend Sub CatalogClearPhotoBtn(ByVal sender As Object)

        ' Clear photos.

        Dim sImagePath As String = GetGarmentTypeName(giGarmentType) & "\Photos\"

        Try

            sMsg = "This command cannot be undone. Clear photo?"
            iResponse = CustomBox(sMsg, 2)

            If iResponse <> 2 Then Exit Sub

            ' The Tag is read only after confirmation; a value outside 1 to 3 matches no case, so
            ' no photo is cleared.
            Dim iPhotoBtnNumber As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

            ' Delete style photo.

            Select Case iPhotoBtnNumber
                Case 1
                    frmCatalog.picFront.Image = Nothing
                    ' With no photo set, the path is just the Photos folder. File.Exists is False
                    ' for a folder, so nothing is deleted and the field is simply cleared.
                    If File.Exists(sImagePath & udtStyle.FrontView) Then File.Delete(sImagePath & udtStyle.FrontView)

                    udtStyle.FrontView = String.Empty
                    picPhoto(1).Image = Nothing

                Case 2
                    frmCatalog.picBack.Image = Nothing
                    If File.Exists(sImagePath & udtStyle.BackView) Then File.Delete(sImagePath & udtStyle.BackView)

                    udtStyle.BackView = String.Empty
                    picPhoto(2).Image = Nothing

                Case 3
                    frmCatalog.picSide.Image = Nothing
                    If File.Exists(sImagePath & udtStyle.SideView) Then File.Delete(sImagePath & udtStyle.SideView)

                    udtStyle.SideView = String.Empty
                    picPhoto(3).Image = Nothing

            End Select

            ' Update style photo.

            gbUpdateStylePhoto(iPhotoBtnNumber) = True

        Catch ex As Exception
            ' Log error
            Dim sMod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try

    End Sub

End Module
