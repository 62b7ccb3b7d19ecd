' Lets the user build a cost sheet for the current style. Materials are picked from a filtered
' tree and listed with quantities and prices, labor costs are typed into pairs of boxes ending in
' 0 and 1, and totals are recalculated into udtCosting. Load reloads an existing sheet when
' udtCosting.EditFlag is set and renders a document preview. SaveCostSheet copies the list view
' and cost boxes into udtCosting, inserts or updates the stored record, flags the style as costed
' and writes a DOCX copy to the report folder. The shared flag bIsLoading mutes selection handlers
' while the form fills, and bSaveCostSheet records whether the last save finished.
Partial Public Class frmCosting
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmCosting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' bIsLoading stays True until the Finally block. This stops the assignments to
            ' cboType.Text and chkExpand.Checked below from running their handlers and reloading
            ' the tree, and the Finally clears the flag even if loading fails.
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            giStylesFormFlag = 5
            gsFormFlag = Name

            LoadCostingArrays()

            ' The cost sheet takes the style number as its name, which is also used in the
            ' pagination footer and as the file name of the saved report copy.
            udtCosting.Name = udtStyle.StyleNum
            ' For an existing sheet, each stored material row is put back into the list view by
            ' index. Materials, labor and total manufacturing cost are then calculated in that
            ' order before LoadCostFields shows them. A new sheet skips all of this and starts
            ' empty.
            If udtCosting.EditFlag Then
                LoadCostSheetRecord()
                For i As Integer = 0 To udtCosting.MaterialCount - 1
                    LoadCostSheetListView(i)
                Next i
                CalcMaterialsCost()
                CalcLaborCost()
                CalcTotalMfgCost()
                LoadCostFields()
                txtDateCreated.Text = udtCosting.DateCreated
            End If

            cboType.Properties.Items.Add("Material")
            cboType.Properties.Items.Add("Trim")
            cboType.Properties.Items.Add("Notion")

            ' The default "Material" is set on both the combo and udtMaterial.Type, so the combo
            ' and the first tree load agree.
            cboType.Text = "Material"
            udtMaterial.Type = "Material"

            ' The tree filter is reset to all groups of the Material type each time the form
            ' opens, before LoadMaterialsListBox fills tvMaterials.
            udtShow.ShowView = 1
            udtShow.ShowMaterialGroup = "All"
            udtShow.ShowMaterialType = "Material"
            LoadMaterialsListBox()

            ' The expand state is restored from udtShow.StylesExpand. Because bIsLoading is set,
            ' assigning Checked does not run chkExpand_CheckedChanged, so the tree is expanded or
            ' collapsed directly here.
            chkExpand.Checked = udtShow.StylesExpand
            Select Case udtShow.StylesExpand
                Case False
                    tvMaterials.CollapseAll()
                Case True
                    tvMaterials.ExpandAll()
            End Select

            ' An iUnits value of 1 gives metric units and any other value gives US units. Both
            ' lists hold fourteen entries, and the count units Pc, Doz and Grs appear in both.
            Select Case udtGlobal.iUnits
                Case 1 'Metric
                    cboUnits.Properties.Items.Add("M")
                    cboUnits.Properties.Items.Add("Cm")
                    cboUnits.Properties.Items.Add("Mm")
                    cboUnits.Properties.Items.Add("Sq M")
                    cboUnits.Properties.Items.Add("Sq Cm")
                    cboUnits.Properties.Items.Add("Sq Mm")
                    cboUnits.Properties.Items.Add("Cu M")
                    cboUnits.Properties.Items.Add("Cu Cm")
                    cboUnits.Properties.Items.Add("Cu Mm")
                    cboUnits.Properties.Items.Add("Pc")
                    cboUnits.Properties.Items.Add("Doz")
                    cboUnits.Properties.Items.Add("Grs")
                    cboUnits.Properties.Items.Add("Grm")
                    cboUnits.Properties.Items.Add("Kg")
                Case Else 'US
                    cboUnits.Properties.Items.Add("Yds")
                    cboUnits.Properties.Items.Add("Ft")
                    cboUnits.Properties.Items.Add("Ins")
                    cboUnits.Properties.Items.Add("Sq Yds")
                    cboUnits.Properties.Items.Add("Sq Ft")
                    cboUnits.Properties.Items.Add("Sq Ins")
                    cboUnits.Properties.Items.Add("Cu Yds")
                    cboUnits.Properties.Items.Add("Cu Ft")
                    cboUnits.Properties.Items.Add("Cu Ins")
                    cboUnits.Properties.Items.Add("Pc")
                    cboUnits.Properties.Items.Add("Doz")
                    cboUnits.Properties.Items.Add("Grs")
                    cboUnits.Properties.Items.Add("Oz")
                    cboUnits.Properties.Items.Add("Lbs")
            End Select

            ' Every numeric entry box gets the same ReplacePeriod setting from gbCommaSep, so
            ' decimal entry behaves alike across the material, labor pair and overhead boxes; a
            ' new numeric box needs the same line.
            txtPrice.ReplacePeriod = gbCommaSep
            txtMaterials.ReplacePeriod = gbCommaSep
            txtQty.ReplacePeriod = gbCommaSep

            txtPatterns0.ReplacePeriod = gbCommaSep
            txtFitting0.ReplacePeriod = gbCommaSep
            txtSample0.ReplacePeriod = gbCommaSep
            txtFabric0.ReplacePeriod = gbCommaSep
            txtLayout0.ReplacePeriod = gbCommaSep
            txtCutting0.ReplacePeriod = gbCommaSep
            txtSewing0.ReplacePeriod = gbCommaSep
            txtFinish0.ReplacePeriod = gbCommaSep

            txtPatterns1.ReplacePeriod = gbCommaSep
            txtFitting1.ReplacePeriod = gbCommaSep
            txtSample1.ReplacePeriod = gbCommaSep
            txtFabric1.ReplacePeriod = gbCommaSep
            txtLayout1.ReplacePeriod = gbCommaSep
            txtCutting1.ReplacePeriod = gbCommaSep
            txtSewing1.ReplacePeriod = gbCommaSep
            txtFinish1.ReplacePeriod = gbCommaSep

            txtIDLabor.ReplacePeriod = gbCommaSep
            txtIDCosts.ReplacePeriod = gbCommaSep
            txtMargin.ReplacePeriod = gbCommaSep

            lblStyleNumber.Caption = "Style Number: " & udtStyle.StyleNum
            lblGarmentType.Caption = "Garment Type: " & udtStyle.sGarmentType

            ' The preview file is deleted before PrintCostSheetRTF writes it, so a document left
            ' from an earlier run cannot be shown. It is loaded only if the writer produced a
            ' file; otherwise the editor stays empty.
            GetDOCXPath("Costing", sFileName)
            If IO.File.Exists(sFileName) Then Kill(sFileName)
            PrintCostSheetRTF(sFileName)
            If IO.File.Exists(sFileName) Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtCosting.Name, True)
            End If

            rtfEdit.ReadOnly = gbReleaseMode

            ' A freshly loaded sheet counts as saved, so pressing Done right after opening does
            ' not prompt.
            bSaveCostSheet = True

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        ' The prompt appears only when bSaveCostSheet is False. A CustomBox response of 2 saves,
        ' and any other response closes without saving. Dispose runs before gsFormFlag is switched
        ' to the welcome form and ShowForm is called.
        If Not bSaveCostSheet Then
            sMsg = "Cost sheet has not been saved.  Save cost sheet?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then SaveCostSheet()
        End If
        Dispose()

        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        Try
            ' Saving first stores the current values, so the regenerated document printed through
            ' ctrlPrintLink matches the form. Nothing is printed if no file was produced.
            SaveCostSheet()
            GetDOCXPath("Costing", sFileName)
            If IO.File.Exists(sFileName) Then Kill(sFileName)
            PrintCostSheetRTF(sFileName)
            If IO.File.Exists(sFileName) Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtCosting.Name, True)
                PrintRTFDocument(True, ctrlPrintLink)
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btrnReport.ItemClick
        Dim sReportPath As String = ""

        Try
            ' Only retail mode saves and writes the report copy here. gsReportDocLoad holds the
            ' full .DOCX path, while gsReportDocSave leaves out the extension. In evaluation mode
            ' none of these report globals are set here before the report form opens.
            If gbRetailMode Then
                SaveCostSheet()
                GetReportsFilePath("Costing", udtFilePaths.ReportCurrPath, sReportPath)
                sFileName = udtFilePaths.ReportCurrPath & udtCosting.Name & ".DOCX"
                If IO.File.Exists(sFileName) Then Kill(sFileName)
                PrintCostSheetRTF(sFileName)
                gsReportName = udtCosting.Name
                gsReportDocLoad = sFileName
                gsReportDocSave = udtFilePaths.ReportCurrPath & udtCosting.Name
            End If

            ' This form's name is recorded as the previous form, then the form is disposed before
            ' frmReport is shown.
            gsPrevFormLoadedFlag = Name
            Dispose()

            gsFormFlag = "frmReport"
            ShowForm()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  Saving costing sheets has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' The flag is set True first because SaveCostSheet only changes it on failure, setting it
        ' False in its Catch. The check afterwards therefore tells whether this save completed.
        ' For example, a non-numeric margin makes CDbl throw, the flag drops to False, and no
        ' confirmation is shown.
        bSaveCostSheet = True
        SaveCostSheet()
        If Not bSaveCostSheet Then Exit Sub
        sMsg = "The cost sheet has been saved."
        ' On success a three-second confirmation appears, and EditFlag is set so the sheet is
        ' treated as an existing one from now on.
        Call TimedDialog(sMsg, 3000)
        udtCosting.EditFlag = True
        bSaveCostSheet = True
    End Sub

    Private Sub btnBack_ItemClick(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        ' Back returns to frmSpecSetup inside frmMain without asking about unsaved changes.
        Dispose()
        frmSpecSetup.MdiParent = frmMain
        frmSpecSetup.Show()
    End Sub

    Private Sub btnCalculate_ItemClick(sender As Object, e As EventArgs) Handles btnCalc.ItemClick
        ' Only the materials cost is recalculated here; labor and total manufacturing cost are
        ' refreshed by the Leave handlers of the cost boxes.
        CalcMaterialsCost()
    End Sub

    ''' <summary>
    ''' Rows of lvwMaterials are copied column by column into six parallel arrays: columns 0 to 5
    ''' give group, name, quantity, units, price and subtotal. The form-level values are then
    ''' written to the stored record and the report copy is regenerated.
    ''' </summary>
    Private Sub SaveCostSheet()
        Try
            udtCosting.DateCreated = txtDateCreated.Text
            udtCosting.MaterialCount = lvwMaterials.Items.Count

            ' ReDim with MaterialCount sets the upper bound to the count, so each array has one
            ' more slot than there are rows. With three rows, indexes 0 to 2 are filled and 3
            ' stays empty; with zero rows the loops are skipped and each array holds one empty
            ' slot.
            ReDim udtCosting.MaterialGroup(udtCosting.MaterialCount)
            For i As Integer = 0 To udtCosting.MaterialCount - 1
                udtCosting.MaterialGroup(i) = lvwMaterials.Items(i).SubItems(0).Text
            Next i

            ReDim udtCosting.MaterialName(udtCosting.MaterialCount)
            For i As Integer = 0 To udtCosting.MaterialCount - 1
                udtCosting.MaterialName(i) = lvwMaterials.Items(i).SubItems(1).Text
            Next i

            ReDim udtCosting.MaterialQuantity(udtCosting.MaterialCount)
            For i As Integer = 0 To udtCosting.MaterialCount - 1
                udtCosting.MaterialQuantity(i) = lvwMaterials.Items(i).SubItems(2).Text
            Next i

            ReDim udtCosting.MaterialUnits(udtCosting.MaterialCount)
            For i As Integer = 0 To udtCosting.MaterialCount - 1
                udtCosting.MaterialUnits(i) = lvwMaterials.Items(i).SubItems(3).Text
            Next i

            ReDim udtCosting.MaterialPrice(udtCosting.MaterialCount)
            For i As Integer = 0 To udtCosting.MaterialCount - 1
                udtCosting.MaterialPrice(i) = lvwMaterials.Items(i).SubItems(4).Text
            Next i

            ReDim udtCosting.MaterialSubTotal(udtCosting.MaterialCount)
            For i As Integer = 0 To udtCosting.MaterialCount - 1
                udtCosting.MaterialSubTotal(i) = lvwMaterials.Items(i).SubItems(5).Text
            Next i

            ' An empty box leaves the earlier ILabor, ICosts or Margin value in udtCosting.
            ' Non-numeric text makes CDbl throw, which reaches the Catch before any record is
            ' written.
            If Not txtIDLabor.Text = "" Then udtCosting.ILabor = CDbl(txtIDLabor.Text)
            If Not txtIDCosts.Text = "" Then udtCosting.ICosts = CDbl(txtIDCosts.Text)
            If Not txtMargin.Text = "" Then udtCosting.Margin = CDbl(txtMargin.Text)

            ' An existing sheet of this name is updated; otherwise a new record is inserted.
            If CheckForCostSheetName() Then
                UpdateCostSheetRecord()
            Else
                Call SaveCostSheetRecord()
            End If

            ' The style itself is marked as having a cost sheet, and its record is saved.
            udtStyle.CostSheet = True
            UpdateStyleRecord()

            ' The preview is regenerated from the saved values, and a copy is written as OpenXml
            ' to the report folder under the sheet name with a .docx extension. If no file is
            ' produced, no copy is saved.
            GetReportsFilePath("Costing", udtFilePaths.ReportCurrPath, "")
            GetDOCXPath("Costing", sFileName)
            If IO.File.Exists(sFileName) Then Kill(sFileName)
            PrintCostSheetRTF(sFileName)

            If IO.File.Exists(sFileName) Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtCosting.Name, True)
                rtfEdit.SaveDocument(udtFilePaths.ReportCurrPath & udtCosting.Name & ".docx", DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If
        Catch ex As Exception
            ' Clearing the flag lets btnSave and btnDone see that the save failed.
            bSaveCostSheet = False
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        ' Ignored during Load, which sets cboType.Text itself.
        If bIsLoading Then Exit Sub

        ' The chosen type becomes both the current material type and the tree filter, and then the
        ' tree is reloaded.
        udtMaterial.Type = cboType.Text
        udtShow.ShowMaterialType = udtMaterial.Type
        LoadMaterialsListBox()
    End Sub

    Private Sub tvMaterials_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvMaterials.NodeMouseClick
        If bIsLoading Then Exit Sub

        ' The name is cleared first, so a node whose Tag gives an empty string loads nothing and
        ' leaves the price and units boxes as they were.
        udtMaterial.Name = ""
        udtMaterial.Name = e.Node.Tag.ToString
        If Not udtMaterial.Name = "" Then
            ' The material's stored price fills txtPrice. Units replace the combo text only when
            ' the material has them, so a blank stored unit keeps the previous selection.
            LoadMaterialRecord()
            txtPrice.Text = udtMaterial.Price.ToString
            If Not udtMaterial.Units = "" Then cboUnits.Text = udtMaterial.Units
        End If
    End Sub

    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged
        If bIsLoading Then Exit Sub

        ' The choice is kept in udtShow.StylesExpand, which Load reads to restore the same tree
        ' state the next time the form opens.
        udtShow.StylesExpand = chkExpand.Checked
        Select Case udtShow.StylesExpand
            Case False
                tvMaterials.CollapseAll()
            Case True
                tvMaterials.ExpandAll()
        End Select
    End Sub

    Private Sub txtPatterns0_Leave(sender As Object, e As EventArgs) Handles txtPatterns1.Leave, txtPatterns0.Leave
        ' Both Leave events of the pair come here. Nothing is stored or recalculated until both
        ' boxes hold numbers, so leaving one box of a half-filled pair has no effect. The other cost
        ' pairs below follow the same rule.
        If Not txtPatterns0.Text = "" AndAlso Not txtPatterns1.Text = "" AndAlso IsNumeric(txtPatterns0.Text) AndAlso IsNumeric(txtPatterns1.Text) Then
            ' Both values are stored in udtCosting before CalcLaborCost, CalcTotalMfgCost and
            ' LoadCostFields run, in the same order Load uses after its materials total.
            udtCosting.Patterns0 = CDbl(txtPatterns0.Text)
            udtCosting.Patterns1 = CDbl(txtPatterns1.Text)
            CalcLaborCost()
            CalcTotalMfgCost()
            LoadCostFields()
        End If
    End Sub

    Private Sub txtFitting0_Leave(sender As Object, e As EventArgs) Handles txtFitting1.Leave, txtFitting0.Leave
        If Not txtFitting0.Text = "" AndAlso Not txtFitting1.Text = "" AndAlso IsNumeric(txtFitting0.Text) AndAlso IsNumeric(txtFitting1.Text) Then
            udtCosting.Fitting0 = CDbl(txtFitting0.Text)
            udtCosting.Fitting1 = CDbl(txtFitting1.Text)
            CalcLaborCost()
            CalcTotalMfgCost()
            LoadCostFields()
        End If
    End Sub

    Private Sub txtSample0_Leave(sender As Object, e As EventArgs) Handles txtSample1.Leave, txtSample0.Leave
        If Not txtSample0.Text = "" AndAlso Not txtSample1.Text = "" AndAlso IsNumeric(txtSample0.Text) AndAlso IsNumeric(txtSample1.Text) Then
            udtCosting.Sample0 = CDbl(txtSample0.Text)
            udtCosting.Sample1 = CDbl(txtSample1.Text)
            CalcLaborCost()
            CalcTotalMfgCost()
            LoadCostFields()
        End If
    End Sub

    Private Sub txtFabric0_Leave(sender As Object, e As EventArgs) Handles txtFabric1.Leave, txtFabric0.Leave
        If Not txtFabric0.Text = "" AndAlso Not txtFabric1.Text = "" AndAlso IsNumeric(txtFabric0.Text) AndAlso IsNumeric(txtFabric1.Text) Then
            udtCosting.Fabric0 = CDbl(txtFabric0.Text)
            udtCosting.Fabric1 = CDbl(txtFabric1.Text)
            CalcLaborCost()
            CalcTotalMfgCost()
            LoadCostFields()
        End If
    End Sub

    Private Sub txtLayout0_Leave(sender As Object, e As EventArgs) Handles txtLayout1.Leave, txtLayout0.Leave
        If Not txtLayout0.Text = "" AndAlso Not txtLayout1.Text = "" AndAlso IsNumeric(txtLayout0.Text) AndAlso IsNumeric(txtLayout1.Text) Then
            udtCosting.Layout0 = CDbl(txtLayout0.Text)
            udtCosting.Layout1 = CDbl(txtLayout1.Text)
            CalcLaborCost()
            CalcTotalMfgCost()
            LoadCostFields()
        End If
    End Sub

    Private Sub txtCutting0_Leave(sender As Object, e As EventArgs) Handles txtCutting1.Leave, txtCutting0.Leave
        If Not txtCutting0.Text = "" AndAlso Not txtCutting1.Text = "" AndAlso IsNumeric(txtCutting0.Text) AndAlso IsNumeric(txtCutting1.Text) Then
            udtCosting.Cutting0 = CDbl(txtCutting0.Text)
            udtCosting.Cutting1 = CDbl(txtCutting1.Text)
            CalcLaborCost()
            CalcTotalMfgCost()
            LoadCostFields()
        End If
    End Sub

    Private Sub txtSewing0_Leave(sender As Object, e As EventArgs) Handles txtSewing1.Leave, txtSewing0.Leave
        If Not txtSewing0.Text = "" AndAlso Not txtSewing1.Text = "" AndAlso IsNumeric(txtSewing0.Text) AndAlso IsNumeric(txtSewing1.Text) Then
            udtCosting.Sewing0 = CDbl(txtSewing0.Text)
            udtCosting.Sewing1 = CDbl(txtSewing1.Text)
            CalcLaborCost()
            CalcTotalMfgCost()
            LoadCostFields()
        End If
    End Sub

    Private Sub txtFinish0_Leave(sender As Object, e As EventArgs) Handles txtFinish1.Leave, txtFinish0.Leave
        If Not txtFinish0.Text = "" AndAlso Not txtFinish1.Text = "" AndAlso IsNumeric(txtFinish0.Text) AndAlso IsNumeric(txtFinish1.Text) Then
            ' The finish boxes fill the Finishing0 and Finishing1 fields.
            udtCosting.Finishing0 = CDbl(txtFinish0.Text)
            udtCosting.Finishing1 = CDbl(txtFinish1.Text)
            CalcLaborCost()
            CalcTotalMfgCost()
            LoadCostFields()
        End If
    End Sub

End Class
