Imports CADEngine.NET
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports System.Reflection

Public Class frmLayoutEdit
    Private sMsg As String
    Private iResponse As Integer
    ''' <summary>
    ''' Starts True so the Changed handlers that fire while the designer and Load set control values
    ''' return at once instead of reloading lists or opening a layout.
    ''' </summary>
    Private bIsLoading As Boolean = True

    Private Sub frmLayoutEdit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True

            'apply the selected skin
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'the following must be set or the tool wont redraw
            gActiveCAD = CAD1

            udtLayout.LayoutType = EnumLayoutEnvironment.freeform
            giWelcomeFlag = 3
            udtShow.ShowGarmentType = "All"
            udtShow.ShowSeason = "All"
            udtShow.ShowView = 0
            Select Case udtGlobal.BodyType
                Case EnumBodyType.BodyMen
                    cboShowBodyType.Text = "Men"
                Case EnumBodyType.BodyChildren
                    cboShowBodyType.Text = "Children"
                Case Else
                    cboShowBodyType.Text = "Women"
            End Select
            udtShow.ShowBodyType = udtGlobal.BodyType

            LoadLayoutEditControlArrays()
            LoadShowViewCombo()
            LoadLayoutsListBox()
            ' ReDim without Preserve drops any earlier contents; a bound of 100 gives 101 slots,
            ' indexes 0 to 100.
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.StylesList(100)
            ' This raises CheckedChanged only if the value differs from the designer default, and
            ' that handler ignores bIsLoading, so the explicit expand or collapse below covers the
            ' unchanged case.
            chkShowDetails.Checked = udtShow.StylesExpand
            If udtShow.StylesExpand = False Then
                tvLayouts.CollapseAll()
            ElseIf udtShow.StylesExpand = True Then
                tvLayouts.ExpandAll()
            End If
            udtLayout.LayoutEditFlag = False
            udtLayout.Upgraded = False

        Catch ex As Exception
            Dim sModName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModName, ex)
        Finally
            ' Reset in Finally so the form still responds to the user even when loading fails
            ' partway.
            bIsLoading = False
        End Try

    End Sub

    Private Sub LoadShowViewCombo()

        Me.cboShowView.Properties.Items.Add("Show All Layouts")
        Me.cboShowView.Properties.Items.Add("Show Active Layouts")
        Me.cboShowView.Properties.Items.Add("Show Date Range")
        Me.cboShowView.Text = "Show All Layouts"

        Exit Sub

    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.ItemClick

        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()

        Exit Sub

    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.ItemClick

        'this routine will close this form, state the edit flag for the selected Layout
        'and launch the yardage planning form in the edit mode

        If udtLayout.Name = "" Then
            sMsg = "Please select a layout to edit."
            CustomBox(sMsg, 1)
            GoTo ExitProc
        End If

        ' Set before disposing because udtLayout is global and frmYardage reads this flag to open
        ' in edit mode.
        udtLayout.LayoutEditFlag = True
        Me.Dispose()

        'open the Yardage Planning Form in the MDI Edit
        frmYardage.MdiParent = frmMain
        frmYardage.Show()

ExitProc:
        Exit Sub

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.ItemClick

        'this routine will delete the selected Layout and all its associated Styles

        Try

            If udtLayout.Name = "" Then
                sMsg = "Please select a layout to delete."
                CustomBox(sMsg, 1)
                GoTo ExitProc
            End If

            'will erase all drawing, if the layout is open, or old Layout open 
            'before update then flash
            sMsg = "This command CANNOT be undone.  Delete layout " & udtLayout.Name & "?"
            iResponse = CustomBox(sMsg, 2)
            ' Any answer other than 2 cancels the delete with nothing changed.
            If iResponse <> 2 Then
                GoTo ExitProc
            End If

            CAD1.ClearDrawing()
            CAD1.RedrawTool()

            'delete the LAY file
            GetPatternFilePath()
            Dim sLayoutFile As String = gsFilePath & udtLayout.Name & ".lyt"
            If System.IO.File.Exists(sLayoutFile) = True Then
                Kill(sLayoutFile)
            End If

            'load currently selected layout record to delete
            LoadLayoutRecord()

            'update Layout Saved state for all Styles in this Layout
            Dim s As Integer
            ' The upper bound is the count held in StylesList at index StyleCount; a count of 0
            ' runs no passes. A non-numeric entry makes CDbl throw, the catch reports it, and
            ' DeleteLayoutRecord is skipped even though the file is already gone.
            For s = 0 To CInt(CDbl(udtLayout.StylesList(udtLayout.StyleCount)) - 1)
                udtStyle.LayoutSaved = False
                UpdateStyleLayoutSaved()
            Next s

            DeleteLayoutRecord()

            LoadLayoutsListBox() 'Reload the User Control

        Catch ex As Exception
            Dim sModName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModName, ex)
        End Try

ExitProc:
        Exit Sub

    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.ItemClick

        'this will show Help for THIS FORM

        frmHelp.Show()
        frmHelp.BringToFront()

        Exit Sub

    End Sub


    Private Sub OpenLayout()

        Dim sFilePath As String
        Dim sSummaryFileName As String = gsSystemPath & "\Contents\Summary\Layout.docx"

        Try

            ' OpenLayout does nothing while the form is still loading.
            If bIsLoading = True Then
                Exit Sub
            End If

            '**Clear any data from previous layout**

            'will erase all drawing, if the layout is open, or old Layout open 
            'before update then flash
            CAD1.ClearDrawing()
            CAD1.RedrawTool()

            'reset Layout Class
            udtLayout.Notes = ""
            ' Cleared before loading because the notes are only written back below when the new
            ' layout has some, so a layout without notes would otherwise show the previous one's.
            Me.txtNotes.Text = ""

            'load the current selected Layout name into the current record to view
            LoadLayoutRecord()

            'Retreive Active Flag
            chkLayoutActive.Checked = udtLayout.LayoutActive

            ' Edit and Delete are only enabled once a layout has been opened.
            btnEdit.Enabled = True
            btnDelete.Enabled = True

            'get the style path because whatever directory the draw tool started, is where it will save and load the other directories from
            'thus resulting in app error
            udtGlobal.PatternType = EnumPatternType.Layout
            ' PatternType must be set before GetPatternFilePath so gsFilePath points at the layout
            ' folder.
            GetPatternFilePath()
            sFilePath = gsFilePath & udtLayout.Name & gsFileExt

            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.ShowScrollBars(False)
            gActiveCAD.SetConstructionPoint(False)
            gActiveCAD.InterceptCommand(True)
            gActiveCAD.SetPreviewMode(True)
            gActiveCAD.ClearDrawing()
            gActiveCAD.RedrawTool()
            ' A missing drawing file leaves an empty preview without raising an error.
            If System.IO.File.Exists(sFilePath) = True Then
                gActiveCAD.LoadLAS(sFilePath)
            End If
            ' Erased items are purged before zooming so the fit uses only visible geometry.
            gActiveCAD.PurgeErased()
            gActiveCAD.ZoomAllTool()

            '**Set Notes**
            If udtLayout.Notes <> "" Then Me.txtNotes.Text = udtLayout.Notes

            '**Set Summary**
            YardageTable(sSummaryFileName)
            ' YardageTable writes the summary file; it is only shown if that file now exists.
            If System.IO.File.Exists(sSummaryFileName) = True Then
                RTFLoadDocument(rtfEdit, sSummaryFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtLayout.Name, True)
            End If

        Catch ex As Exception
            Dim sModName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModName, ex)
        End Try

    End Sub

    Private Sub cboShowBodyType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        ' The combo index is stored directly as the body type, so the item order Women, Men,
        ' Children set in the designer has to match the EnumBodyType values; picking "Men" stores
        ' 1.
        udtShow.ShowBodyType = Me.cboShowBodyType.SelectedIndex
        udtGlobal.BodyType = udtShow.ShowBodyType

        tvLayouts.Nodes.Clear()
        CAD1.ClearDrawing()
        CAD1.RedrawTool()
        LoadLayoutsListBox()
        ' Cleared because the style list was rebuilt for the new body type.
        udtStyle.StyleNum = ""

    End Sub

    Private Sub cboShowView_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        ' The index is stored directly as the view, so the items added in LoadShowViewCombo must
        ' stay in EnumShowView order; ShowView = 0 at load means "Show All Layouts".
        udtShow.ShowView = Me.cboShowView.SelectedIndex

        Select Case udtShow.ShowView
            ' The date view opens the filter dialog modally and does not reload the list here.
            Case EnumShowView.ShowView_Date
                '---- Show the Favorites Filter Form ----
                'first the dates
                frmFilter.ShowDialog()
            Case Else
                'state the Show Layout Class record
                LoadLayoutsListBox()
        End Select

        Exit Sub

    End Sub

    Private Sub tvLayouts_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles tvLayouts.NodeMouseClick

        If bIsLoading = True Then Exit Sub

        'reset Layout Class
        udtLayout.Name = ""

        'get the Layout name of the selected item
        udtLayout.Name = e.Node.Tag.ToString

        'open the new selected Layout
        If udtLayout.Name <> "" Then
            OpenLayout()
        End If

        Exit Sub

    End Sub

    Private Sub chkShowDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowDetails.CheckedChanged

        If chkShowDetails.Checked = True Then
            tvLayouts.ExpandAll()
        Else
            tvLayouts.CollapseAll()
        End If

        udtShow.StylesExpand = chkShowDetails.Checked

        Exit Sub

    End Sub

    Private Sub btnUpdate_ItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdate.ItemClick

        'this routine will save current Layout notes, view; edit; print flag to the database

        If udtLayout.Name = "" Then
            sMsg = "Please select a layout to update."
            CustomBox(sMsg, 1)
            GoTo ExitProc
        End If

        'may not have a notes yet in a new Layout
        If Me.txtNotes.Text <> "" Then
            udtLayout.Notes = Me.txtNotes.Text
        Else
            udtLayout.Notes = ""
        End If

        UpdateLayoutActiveRecord()
        LoadLayoutsListBox() 'Reload the User Control

ExitProc:
        Exit Sub

    End Sub

    Private Sub chkLayoutActive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLayoutActive.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtLayout.LayoutActive = Me.chkLayoutActive.Checked

        Exit Sub

    End Sub

    Private Sub btnPrint_ItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.ItemClick

        ' Print and reprint are blocked in evaluation mode before any layout check.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, 1)
            GoTo ExitProc
        End If

        If udtLayout.Name = "" Then
            sMsg = "Please select a layout to print."
            CustomBox(sMsg, 1)
            GoTo ExitProc
        End If

        'save Preprint Flag if originally state
        Settings.UpdateLayoutSettings()

        udtLayout.LayoutEditFlag = True
        Me.Dispose()

        'open the Yardage Planning Form in the MDI Edit
        frmYardage.MdiParent = frmMain
        frmYardage.Show()

ExitProc:
        Exit Sub

    End Sub

    Private Sub btnReprint_ItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnReprint.ItemClick

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, 1)
            GoTo ExitProc
        End If

        udtLayout.LayoutEditFlag = True
        frmReprint.ShowDialog()

ExitProc:
        Exit Sub

    End Sub

    Private Sub btnDone_ItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnDone.ItemClick

        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()

        Exit Sub

    End Sub

    Private Sub frmLayoutEdit_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Rezooms so the whole drawing still fits after the form changes size.
        CAD1.ZoomAllTool()
    End Sub

    Private Sub btnReport_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReport.ItemClick

        Dim sPreviewFileName As String
        Dim sFilePath As String = ""

        Try

            ' In evaluation mode no preview file is written, but the report form still opens.
            If gbRetailMode = True Then

                GetReportsFilePath("Layout", udtFilePaths.ReportCurrPath, sFilePath)

                'create the preview report file from the yardage table, named after the layout
                sPreviewFileName = udtFilePaths.ReportCurrPath & udtLayout.Name & ".DOCX"
                ' Removed first so no earlier copy with the same name remains alongside the new
                ' table.
                If System.IO.File.Exists(sPreviewFileName) = True Then
                    Kill(sPreviewFileName)
                End If
                YardageTable(sPreviewFileName)
                gsReportName = udtLayout.Name
                gsReportDocLoad = sPreviewFileName
                ' Saved without an extension, unlike the load name above.
                gsReportDocSave = udtFilePaths.ReportCurrPath & udtLayout.Name

            End If

            'save this current form name to return to when done viewing preview file
            gsPrevFormLoadedFlag = Me.Name

            'open report form
            Dispose()
            gsFormFlag = "frmReport"
            ShowForm()

        Catch ex As Exception
            Dim sModName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModName, ex)
        End Try

    End Sub

End Class
