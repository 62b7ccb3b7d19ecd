' Runs the materials sheet form, moving one material between its on-screen controls and the shared
' udtMaterial record, while udtColor and udtStripe hold the linked color set and stripe or plaid.
' Opening clears the form, loads the record by name and fills the controls. Saving validates the
' controls, copies them back and then either updates or inserts the record. After an open or a
' save, the sheet's document file is deleted, printed again and reloaded into the rich-text
' editor. The combo handlers write straight into udtMaterial, and every selection, check and tree
' handler does nothing while bIsLoading is set.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraGrid

Partial Public Class frmMaterials
    Inherits XtraForm

    ''' <summary>
    ''' Also bound to btnBack. Only a CustomBox result of 2 goes ahead. The clear empties the
    ''' controls and most udtMaterial fields, and bMaterialSaved is dropped so the blank sheet
    ''' counts as unsaved.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick, btnBack.Click
        sMsg = "This command CANNOT be undone.  Clear the materials sheet?"
        iResponse = CustomBox(sMsg, 2)

        If iResponse = 2 Then
            ClearMaterialRecord()
            bMaterialSaved = False
        End If
    End Sub

    ''' <summary>
    ''' Needs udtMaterial.Name to be set already, normally by a tree-node click. With no name, the
    ''' user is prompted and nothing on the form changes.
    ''' </summary>
    Private Sub OpenMaterialRecord()
        Try

            If udtMaterial.Name = "" Then
                sMsg = "Please select a material record to load."
                CustomBox(sMsg, 1)

                Exit Sub
            End If

            ' ClearMaterialRecord resets the controls and udtMaterial fields but leaves Name,
            ' Type, Active and DatePurchased alone, so the chosen name is still in place when
            ' LoadMaterialRecord runs next.
            ClearMaterialRecord()

            LoadMaterialRecord()
            chkMaterialActive.Checked = udtMaterial.Active

            txtCode.Text = udtMaterial.Code
            txtName.Text = udtMaterial.Name
            cboType.Text = udtMaterial.Type
            cboGroup.Text = udtMaterial.Group
            cboConstruction.Text = udtMaterial.Construction

            cboDirection.Text = udtMaterial.Direction
            cboSpreadType.Text = udtMaterial.SpreadType
            cboVendors.Text = udtMaterial.VendorName
            cboUnits.Text = udtMaterial.Units

            txtDateCreated.Text = udtMaterial.DatePurchased
            txtDescription.Text = udtMaterial.Description
            txtColors.Text = udtMaterial.Colors
            txtFibers.Text = udtMaterial.Fibers
            txtWidth.Text = udtMaterial.Width.ToString
            txtWeight.Text = udtMaterial.Weight.ToString
            txtSize.Text = udtMaterial.Size.ToString
            txtTSelvage.Text = udtMaterial.TopSelvage.ToString
            txtBSelvage.Text = udtMaterial.BottomSelvage.ToString

            cboDirection.Text = udtMaterial.Direction.ToString
            cboSpreadType.Text = udtMaterial.SpreadType.ToString
            cboVendors.Text = udtMaterial.VendorName
            cboUnits.Text = udtMaterial.Units

            txtPrice.Text = udtMaterial.Price.ToString
            txtQtyBought.Text = udtMaterial.Quantity.ToString
            txtQtyLeft.Text = udtMaterial.QuantityLeft.ToString

            txtDateCreated.Text = udtMaterial.DatePurchased

            'load index
            If udtMaterial.ColorName <> "" Then

                ' The color set is looked up by the name stored on the material. Only the first
                ' NumColors swatches are painted, so with NumColors = 3, slots 3 to 9 keep the
                ' white left by the clear.
                udtColor.Name = udtMaterial.ColorName
                LoadColorRecord()

                For iCtr = 0 To udtColor.NumColors - 1
                    picColors(iCtr).BackColor = udtColor.Color(iCtr)
                Next
            Else
                ' With no linked color set, all ten swatches go white and udtColor is emptied, so
                ' it no longer holds the previous material's set.
                For iCtr = 0 To 9
                    picColors(iCtr).BackColor = Color.White
                Next

                udtColor.Name = ""
                udtColor.NumColors = 0
            End If

            btnColors.Enabled = True
            btnClearColors.Enabled = True

            'load picture
            If udtMaterial.ImageName <> "" Then

                ' The swatch file is looked for in the Material reports folder, with sImagePath
                ' and ImageName joined by plain concatenation. A missing file is skipped, and the
                ' photo box stays blank from the clear.
                Call GetReportsFilePath("Material", udtFilePaths.ReportCurrPath, sImagePath)

                If File.Exists(sImagePath & udtMaterial.ImageName) = True Then
                    picPhoto1.Load(System.IO.Path.GetFullPath(sImagePath & udtMaterial.ImageName))
                    picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                End If
            End If

            ' For a linked stripe or plaid, the name is copied into udtStripe and gActiveCAD is
            ' pointed at CADStripes before LoadStripesRecord and ShowStripePlaid run, in that
            ' order.
            If udtMaterial.StripePlaidName <> "" Then

                udtStripe.StripePlaidName = udtMaterial.StripePlaidName

                gActiveCAD = CADStripes

                LoadStripesRecord()
                ShowStripePlaid()
            End If

            ' A freshly loaded record matches what is stored, so it counts as saved.
            bMaterialSaved = True

            ' The old sheet file is deleted before printing, so the File.Exists check below passes
            ' only for a file PrintMaterialRecordRTF has just written. If printing writes nothing,
            ' the editor keeps its current content rather than loading a stale copy.
            GetDOCXPath("Material", sFileName)

            If File.Exists(sFileName) = True Then
                Kill(sFileName)
            End If

            PrintMaterialRecordRTF(sFileName)

            If File.Exists(sFileName) = True Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtMaterial.Name, True)
            End If

        Catch ex As Exception
            ' Errors are reported through GeneralError under this method's name and are not
            ' rethrown.
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        SaveMaterial()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: evaluation mode blocks everything, then Name, Code and Group
    ''' are required in turn. Each failure focuses its control and returns before any record is
    ''' written. Name and Code are trimmed before they are stored.
    ''' </summary>
    Private Sub SaveMaterial()
        Try
            If gbRetailMode = False Then
                sMsg = "This program is running in evaluation mode.  Saving material sheets has been disabled."
                CustomBox(sMsg, 1)

                Exit Sub
            End If

            If txtName.Text = "" Then
                sMsg = "Please enter material name."
                CustomBox(sMsg, 1)
                txtName.Focus()

                Exit Sub
            Else
                udtMaterial.Name = Trim(txtName.Text)
            End If

            If txtCode.Text = "" Then
                sMsg = "Please enter material code number."
                CustomBox(sMsg, 1)
                txtCode.Focus()

                Exit Sub
            Else
                udtMaterial.Code = Trim(txtCode.Text)
            End If

            ' Group falls back to the value already in udtMaterial, which
            ' cboGroup_SelectedIndexChanged or an earlier open may have set. The user is stopped
            ' only when both are empty.
            If cboGroup.Text <> "" Then
                udtMaterial.Group = cboGroup.Text
            End If

            If udtMaterial.Group = "" Then
                sMsg = "Please select a material group."
                CustomBox(sMsg, 1)
                cboGroup.Focus()

                Exit Sub
            End If

            ' Width is mandatory only when the type is exactly "Material", and other types may
            ' leave it empty. Type itself is not read from a control here;
            ' cboType_SelectedIndexChanged keeps it in udtMaterial.
            If udtMaterial.Type = "Material" Then
                If txtWidth.Text = "" Then
                    sMsg = "Please enter material width."
                    CustomBox(sMsg, 1)
                    txtWidth.Focus()

                    Exit Sub
                Else
                    udtMaterial.Width = txtWidth.Text
                End If
            End If

            ' Optional fields overwrite udtMaterial only when their box is non-empty, so blanking
            ' a box keeps whatever value the record already held. Numeric fields take the text
            ' through implicit conversion under Option Strict Off. Text that cannot convert raises
            ' an exception, caught below, after some fields have already been copied.
            If txtDescription.Text <> "" Then
                udtMaterial.Description = Trim(txtDescription.Text)
            End If

            If txtColors.Text <> "" Then
                udtMaterial.Colors = Trim(txtColors.Text)
            End If

            If txtFibers.Text <> "" Then
                udtMaterial.Fibers = Trim(txtFibers.Text)
            End If

            If txtWeight.Text <> "" Then
                udtMaterial.Weight = txtWeight.Text
            End If

            If txtWidth.Text <> "" Then
                udtMaterial.Width = txtWidth.Text
            End If

            If txtTSelvage.Text <> "" Then
                udtMaterial.TopSelvage = txtTSelvage.Text
            End If

            If txtBSelvage.Text <> "" Then
                udtMaterial.BottomSelvage = txtBSelvage.Text
            End If

            If txtPrice.Text <> "" Then
                udtMaterial.Price = txtPrice.Text
            End If

            If txtQtyBought.Text <> "" Then
                udtMaterial.Quantity = txtQtyBought.Text
            End If

            If txtQtyLeft.Text <> "" Then
                udtMaterial.QuantityLeft = txtQtyLeft.Text
            End If

            If txtSize.Text <> "" Then
                udtMaterial.Size = txtSize.Text
            End If

            ' The stripe name comes from udtStripe, not from a control, and is copied only when
            ' set. An empty udtStripe name therefore keeps the material's existing link.
            If udtStripe.StripePlaidName <> "" Then
                udtMaterial.StripePlaidName = udtStripe.StripePlaidName
            End If

            If txtDateCreated.Text <> "" Then
                udtMaterial.DatePurchased = txtDateCreated.Text
            End If

            ' CheckForMaterialsRecord decides between update and insert. The list and group
            ' choices are then reloaded so a new name or group shows up.
            If CheckForMaterialsRecord() = True Then
                UpdateMaterialsRecord()
            Else
                SaveMaterialsRecord()
            End If

            LoadMaterialsListBox()
            LoadMaterialGroups()

            ' Runs the same delete, print and reload sequence as OpenMaterialRecord, so the editor
            ' shows the sheet as just saved.
            GetDOCXPath("Material", sFileName)

            If File.Exists(sFileName) = True Then
                Kill(sFileName)
            End If

            PrintMaterialRecordRTF(sFileName)

            If File.Exists(sFileName) = True Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtMaterial.Name, True)
            End If

            ' Set only after the whole sequence succeeds; an exception above leaves bMaterialSaved
            ' as it was.
            bMaterialSaved = True

        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing until a tree node has set udtMaterial.Name.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        If udtMaterial.Name <> "" Then
            OpenMaterialRecord()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        ' The name in the prompt is whichever was last selected in the tree or loaded.
        sMsg = "This command CANNOT be undone.  Delete material record " & udtMaterial.Name & "?"
        iResponse = CustomBox(sMsg, 2)

        If iResponse = 2 Then
            ' The image and stripe names are captured first because ClearMaterialRecord blanks
            ' them. Name is not blanked by the clear, so the .pdf and .docx paths below still use
            ' the deleted material's name, for example "Denim.pdf" in ReportCurrPath.
            Dim sOldImageName As String = udtMaterial.ImageName
            Dim sOldStripeName As String = udtMaterial.StripePlaidName

            DeleteMaterialsRecord()
            ClearMaterialRecord()

            Call GetReportsFilePath("Material", udtFilePaths.ReportCurrPath, sImagePath)

            ' Each file is removed only if it exists and FileInUse reports it free; a locked file
            ' stays on disk with no message. With an empty image name, the path is the bare
            ' folder, which File.Exists reports as absent.
            If File.Exists(udtFilePaths.ReportCurrPath & udtMaterial.Name & ".pdf") = True And FileInUse(udtFilePaths.ReportCurrPath & udtMaterial.Name & ".pdf") = False Then
                Kill(udtFilePaths.ReportCurrPath & udtMaterial.Name & ".pdf")
            End If

            If File.Exists(udtFilePaths.ReportCurrPath & udtMaterial.Name & ".docx") = True And FileInUse(udtFilePaths.ReportCurrPath & udtMaterial.Name & ".docx") = False Then
                Kill(udtFilePaths.ReportCurrPath & udtMaterial.Name & ".docx")
            End If

            If File.Exists(sImagePath & sOldImageName) = True And FileInUse(sImagePath & sOldImageName) = False Then
                Kill(sImagePath & sOldImageName)
            End If

            ' The stripe picture is looked up in the Stripe folder as the stripe name plus ".png".
            Call GetReportsFilePath("Stripe", udtFilePaths.ReportCurrPath, sImagePath)

            If File.Exists(sImagePath & sOldStripeName & ".png") = True And FileInUse(sImagePath & sOldStripeName & ".png") = False Then
                Kill(sImagePath & sOldStripeName & ".png")
            End If

        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' Bound to both Home and Done. The form is disposed before settings are saved and the welcome
    ''' form is shown through gsFormFlag and ShowForm. A ShowView of 2 is reset to 0 first, so
    ''' UpdateSettings runs with 0 in its place.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnHome.ItemClick, btnDone.ItemClick
        Me.Dispose()

        If udtShow.ShowView = 2 Then
            udtShow.ShowView = 0
        End If
        UpdateSettings()

        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    ''' <summary>
    ''' Shared by the photo and stripe buttons, with the active tab choosing the action. On the
    ''' first tab a material name is needed because the copied image is named after it: the name,
    ''' then "_Swatch", then the picked file's extension from GetFileExtension.
    ''' </summary>
    Private Sub btnOpenPic_Click(sender As Object, e As EventArgs) Handles btnOpenPic.Click, btnOpenStripe.Click
        Dim sTmpFile As String
        Dim sFExtension As String
        Dim sImageName As String

        Dim iIndexNo As Integer = 1

        Try
            If tabAll.SelectedTabPage Is tabAll.TabPages(0) Then

                ' If no record is loaded, the name typed in the box is taken, untrimmed, as
                ' udtMaterial.Name.
                If udtMaterial.Name = "" Then
                    If txtName.Text = "" Then
                        sMsg = "Please enter a material name."
                        CustomBox(sMsg, 1)

                        Exit Sub
                    Else
                        udtMaterial.Name = txtName.Text
                    End If
                End If

                Call GetReportsFilePath("Material", udtFilePaths.ReportCurrPath, sImagePath)

                Dim sDefaultPath As String = sImagePath

                CD1.DefaultExt = ".png"
                CD1.Filter = "PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
                CD1.AddExtension = True
                CD1.FileName = ""
                CD1.InitialDirectory = sImagePath
                CD1.RestoreDirectory = True

                If CD1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    picPhoto(1).Image = Nothing

                    sTmpFile = CD1.FileName

                    If sTmpFile <> "" Then

                        sFExtension = GetFileExtension(sTmpFile)

                        sImageName = udtMaterial.Name & "_Swatch" & sFExtension
                        ' ImageName is set before OpenPhoto runs. OpenPhoto receives index 1, the
                        ' Material folder, the new name and the picked file.
                        udtMaterial.ImageName = sImageName

                        OpenPhoto(iIndexNo, sDefaultPath, sImageName, sTmpFile)
                    End If
                End If

            ElseIf tabAll.SelectedTabPage Is tabAll.TabPages(1) Then
                ' The second tab hands stripe editing to the modal stripes form.
                frmStripes.ShowDialog()
            End If
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' On the photo tab, the swatch file is deleted from disk unless it is missing or in use, not
    ''' just unlinked. On the stripe tab, only the drawing and both stripe-name fields are cleared,
    ''' and the stripe's .png stays on disk until the record is deleted.
    ''' </summary>
    Private Sub btnClearPic_Click(sender As Object, e As EventArgs) Handles btnClearPic.Click, btnClearStripe.Click
        If tabAll.SelectedTabPage Is tabAll.TabPages(0) Then

            Call GetReportsFilePath("Material", udtFilePaths.ReportCurrPath, sImagePath)

            If File.Exists(sImagePath & udtMaterial.ImageName) = True And FileInUse(sImagePath & udtMaterial.ImageName) = False Then
                Kill(sImagePath & udtMaterial.ImageName)
            End If

            picPhoto1.Image = Nothing
            udtMaterial.ImageName = ""

        ElseIf tabAll.SelectedTabPage Is tabAll.TabPages(1) Then
            CADStripes.ClearDrawing()
            CADStripes.RedrawTool()

            udtMaterial.StripePlaidName = ""
            udtStripe.StripePlaidName = ""
        End If


    End Sub

    ''' <summary>
    ''' Clears both the typed color list and the linked color set name, and empties all ten swatch
    ''' slots in udtColor and on screen.
    ''' </summary>
    Private Sub btnClearColors_Click(sender As Object, e As EventArgs) Handles btnClearColors.Click
        sMsg = "This command cannot be undone.  Clear colors?"
        iResponse = CustomBox(sMsg, 2)

        If iResponse = 2 Then
            txtColors.Text = ""
            udtColor.NumColors = 0
            udtMaterial.Colors = ""
            udtMaterial.ColorName = ""

            For iCtr = 0 To 9
                picColors(iCtr).BackColor = Color.White
                udtColor.Color(iCtr) = Nothing
            Next
        End If
    End Sub

    ''' <summary>
    ''' A single click only selects. The node's Tag holds the record name that Open and Delete then
    ''' act on.
    ''' </summary>
    Private Sub tvMaterials_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMaterials.NodeMouseClick
        If bIsLoading = False Then
            udtMaterial.Name = ""
            udtMaterial.Name = e.Node.Tag.ToString
        End If
    End Sub

    ''' <summary>
    ''' A double click selects and opens in one step, then re-expands the tree if the expand setting
    ''' is on.
    ''' </summary>
    Private Sub tvMaterials_NodeMouseDoubleClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMaterials.NodeMouseDoubleClick
        If bIsLoading = False Then
            udtMaterial.Name = ""
            udtMaterial.Name = e.Node.Tag.ToString
            If udtMaterial.Name <> "" Then
                OpenMaterialRecord()
            End If

            If udtShow.StylesExpand = True Then
                tvMaterials.ExpandAll()
            End If
        End If
    End Sub

    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged
        ' Select Case True runs the first matching case, so nothing happens while the form is
        ' loading. Otherwise the choice is stored in udtShow.StylesExpand and applied to the tree.
        Select Case True
            Case bIsLoading = True

            Case Else
                udtShow.StylesExpand = chkExpand.Checked

                Select Case udtShow.StylesExpand
                    Case False
                        tvMaterials.CollapseAll()

                    Case True
                        tvMaterials.ExpandAll()
                End Select
        End Select
    End Sub

    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click
        ' This form is disposed before the vendors form opens as an MDI child of frmMain, so text
        ' typed into boxes but not saved goes with it.
        Me.Dispose()
        frmVendors.MdiParent = frmMain
        frmVendors.Show()
    End Sub

    Private Sub btnColors_Click(sender As Object, e As EventArgs) Handles btnColors.Click
        frmColors.ShowDialog()
    End Sub

    ''' <summary>
    ''' Resets the sheet to a blank new material. The controls are emptied, the date box is set to
    ''' today through GetDate, the ten swatches turn white, and the stripe drawing and photo are
    ''' cleared. Name, Type and Active in udtMaterial are left as they were, which
    ''' OpenMaterialRecord and the delete handler rely on.
    ''' </summary>
    Private Sub ClearMaterialRecord()
        Try
            txtCode.Text = ""
            txtName.Text = ""
            cboGroup.Text = ""
            cboConstruction.Text = ""
            txtDescription.Text = ""
            txtColors.Text = ""
            txtFibers.Text = ""
            txtWidth.Text = ""
            txtWeight.Text = ""
            txtSize.Text = ""
            txtTSelvage.Text = ""
            txtBSelvage.Text = ""
            cboDirection.Text = ""
            cboSpreadType.Text = ""
            cboVendors.Text = ""
            txtPrice.Text = ""
            txtQtyBought.Text = ""
            txtQtyLeft.Text = ""
            cboUnits.Text = ""
            txtDateCreated.Text = GetDate(Today.Date.ToString)

            udtColor.Name = ""
            udtMaterial.Code = ""
            udtMaterial.Colors = ""
            udtMaterial.ColorName = ""
            udtMaterial.Construction = ""
            udtMaterial.Description = ""
            udtMaterial.Fibers = ""
            udtMaterial.Group = ""
            udtMaterial.Size = 0
            udtMaterial.ImageName = ""
            udtMaterial.Colors = ""
            udtMaterial.Price = 0
            udtMaterial.Quantity = 0
            udtMaterial.StripePlaidName = ""
            udtMaterial.Units = ""
            udtMaterial.VendorName = ""
            udtMaterial.Width = 0
            udtMaterial.BottomSelvage = 0
            udtMaterial.Direction = ""
            udtMaterial.Length = 0
            udtMaterial.QuantityLeft = 0
            udtMaterial.SpreadType = ""
            udtMaterial.TopSelvage = 0
            udtMaterial.Weight = 0

            For iCtr = 0 To 9
                picColors(iCtr).BackColor = Color.White
            Next
            CADStripes.ClearDrawing()
            CADStripes.RedrawTool()

            picPhoto1.Image = Nothing

            ' sFileName is recomputed for the sheet document after the clear.
            GetDOCXPath("Material", sFileName)

        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The three Show filters write into udtShow and rebuild the list. A type change first reloads
    ''' the group choices through LoadShowMaterialGroups.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged
        Select Case True
            Case bIsLoading = True
                Exit Sub

            Case Else
                udtShow.ShowView = cboShowView.SelectedIndex
                LoadMaterialsListBox()
        End Select
    End Sub

    Private Sub cboShowType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowType.SelectedIndexChanged
        Select Case True
            Case bIsLoading = True
                Exit Sub

            Case Else
                udtShow.ShowMaterialType = cboShowType.Text

                LoadShowMaterialGroups()

                LoadMaterialsListBox()
        End Select
    End Sub

    Private Sub cboShowGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowGroup.SelectedIndexChanged
        Select Case True
            Case bIsLoading = True
                Exit Sub

            Case Else
                udtShow.ShowMaterialGroup = cboShowGroup.Text
                LoadMaterialsListBox()
        End Select
    End Sub

    ''' <summary>
    ''' Each of these combos keeps its udtMaterial field current as the selection changes.
    ''' SaveMaterial does not copy Type, Direction, Construction, Vendor, Units or Spread Type from
    ''' the controls, so those values come from these handlers.
    ''' </summary>
    Private Sub cboGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGroup.SelectedIndexChanged
        If bIsLoading = False Then
            udtMaterial.Group = cboGroup.Text
        End If
    End Sub

    Private Sub cboDirection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDirection.SelectedIndexChanged
        If bIsLoading = False Then
            udtMaterial.Direction = cboDirection.Text
        End If
    End Sub

    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        If bIsLoading = False Then
            ' The stored type also decides whether SaveMaterial demands a width; the group list is
            ' reloaded after it changes.
            udtMaterial.Type = cboType.Text

            LoadMaterialGroups()
        End If
    End Sub

    Private Sub cboConstruction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboConstruction.SelectedIndexChanged
        If bIsLoading = False Then
            udtMaterial.Construction = cboConstruction.Text
        End If
    End Sub

    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged
        If bIsLoading = False Then
            udtMaterial.VendorName = cboVendors.Text
        End If
    End Sub

    Private Sub cboUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUnits.SelectedIndexChanged
        If bIsLoading = False Then
            udtMaterial.Units = cboUnits.Text
        End If
    End Sub

    Private Sub cboSpreadType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSpreadType.SelectedIndexChanged
        If bIsLoading = False Then
            udtMaterial.SpreadType = cboSpreadType.Text
        End If
    End Sub
End Class
