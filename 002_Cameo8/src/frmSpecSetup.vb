' Lets the user choose a spec sheet type, a style from a filtered tree and, for garment or sewing
' sheets, optional templates, then opens the matching editor form or deletes that sheet. All
' choices are written into shared global structures (udtStyle, udtSpecSheet, udtShow,
' udtSpecTemplate and others), and the next form reads them after this one is disposed. Load fills
' the filters and the tree while bIsLoading is True so that change handlers do nothing. The
' expected order is: click a type option, which sets udtSpecSheet.Type; click a tree node, which
' sets udtStyle.StyleNum and udtSpecSheet.Name; then press Next or Delete.
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Reflection

Public Class frmSpecSetup
    ''' <summary>
    ''' Holds the option control that raised the last type click. Its Tag carries the spec sheet
    ''' type number.
    ''' </summary>
    Dim srcChkEdit As DevExpress.XtraEditors.CheckEdit
    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' Wording for the chosen type, used in the delete prompts. It stays empty until a type option
    ''' is clicked.
    ''' </summary>
    Dim sSpecType As String
    ''' <summary>
    ''' Starts True so that change events raised while controls are filled during Load are ignored.
    ''' Load resets it in Finally, so the handlers work again even if loading fails.
    ''' </summary>
    Dim bIsLoading As Boolean = True

    Private Sub frmSpecSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            giStylesFormFlag = 3
            ' A Type of -1 means no type is chosen yet. btnNext refuses to continue while Type
            ' still holds it.
            udtSpecSheet.Type = -1

            ' Any body type other than MEN or CHILDREN is shown as Women.
            Select Case udtGlobal.BodyType
                Case MEN
                    cboShowBodyType.Text = "Men"
                Case CHILDREN
                    cboShowBodyType.Text = "Children"
                Case Else
                    cboShowBodyType.Text = "Women"
            End Select


            ' The filter state is reset here, before the combos and the style tree are built from
            ' it.
            udtShow.ShowBodyType = udtGlobal.BodyType
            udtShow.ShowView = ACTIVE_STYLES
            udtShow.ShowGarmentType = "All"
            udtShow.ShowSeason = "All"

            cboShowGarment.Text = "All"
            cboShowSeason.Text = "All"

            LoadSpecSetupControlArrays()

            Call LoadShowGarmentTypeCombo()
            Call LoadShowSeasonCombo()
            Call LoadShowViewCombo()

            Call LoadSpecStylesListBox()

            ' Setting Checked here does not run chkExpand_CheckedChanged's logic, because
            ' bIsLoading is still True, so the expand state is applied directly below.
            chkExpand.Checked = udtShow.StylesExpand

            Select Case udtShow.StylesExpand
                Case False
                    Me.tvStyles.CollapseAll()
                Case True
                    Me.tvStyles.ExpandAll()

            End Select

        Catch ex As Exception

            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        Finally

            bIsLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' The order of these items matters. cboShowView_SelectedIndexChanged stores SelectedIndex as
    ''' udtShow.ShowView and treats index 2 as the date range view.
    ''' </summary>
    Private Sub LoadShowViewCombo()
        ' Purpose: Load and set Show View Combo to last selected value

        cboShowView.Properties.Items.Add("Show All Styles")
        cboShowView.Properties.Items.Add("Show Active Styles")
        cboShowView.Properties.Items.Add("Show Date Range")

        ' Load sets ShowView to ACTIVE_STYLES just before this call, so on load the combo opens on
        ' Show Active Styles. Every other value, including the date range view, shows All.
        Select Case udtShow.ShowView
            Case ACTIVE_STYLES
                cboShowView.Text = "Show Active Styles"
            Case Else
                cboShowView.Text = "Show All Styles"
        End Select

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        ' The form is disposed before gsFormFlag is set and ShowForm navigates back to the welcome
        ' screen.
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick
        ' Purpose:  This procedure deletes the specs for the passed style number.
        '           It clears the boolean spec sheet flag and only the spec sheet flag.

        Try
            ' An empty StyleNum means no tree node has been clicked since the last reset.
            If udtStyle.StyleNum = "" Then
                sMsg = "Please select a " & sSpecType & " sheet to delete."
                CustomBox(sMsg, 1)
                Exit Sub
            Else
                sMsg = "This command CANNOT be undone.  " & _
                    "Delete the " & sSpecType & " sheet for " & udtStyle.StyleNum & "?"
            End If

            ' Only a response of 2 from the confirmation box goes on to delete.
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                ' The sheet name defaults to the style number. Sewing sheets add a suffix, so
                ' style AB12 becomes AB12_Sewing. Pattern sheets use udtPatternSpecSheet.Name
                ' instead.
                udtSpecSheet.Name = udtStyle.StyleNum

                Select Case udtSpecSheet.Type
                    Case SPECSHEET
                        udtStyle.SpecSheet = False

                    Case SEWINGSPECSHEET
                        udtSpecSheet.Name = udtStyle.StyleNum & "_Sewing"
                        udtStyle.SewingSpecSheet = False

                    Case COSTSHEET
                        udtStyle.CostSheet = False

                    Case PATTERNSPECSHEET
                        udtPatternSpecSheet.Name = udtStyle.StyleNum
                        udtStyle.PatternSpecSheet = False

                End Select

                ' The style's flag for this sheet type is cleared and saved before the sheet's
                ' tables are removed.
                UpdateStyleRecord()

                ' Garment and sewing sheets are both removed through the master table entry and
                ' the spec table named in udtSpecSheet.Name.
                If udtSpecSheet.Type = SPECSHEET Or udtSpecSheet.Type = SEWINGSPECSHEET Then DeleteSpecTableInMasterTable()
                If udtSpecSheet.Type = SPECSHEET Or udtSpecSheet.Type = SEWINGSPECSHEET Then DeleteSpecTable()
                If udtSpecSheet.Type = COSTSHEET Then DeleteCostSheet()
                If udtSpecSheet.Type = PATTERNSPECSHEET Then DeletePatternSpecSheet()

                ' The tree is reloaded so that it reflects the cleared flag.
                Call LoadSpecStylesListBox()
            End If

            ' StyleNum is cleared whether or not the user confirmed, so a style must be picked
            ' again before the next action.
            udtStyle.StyleNum = ""

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    Private Sub btnTemplate_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTemplate.ItemClick
        Me.Dispose()

        frmSpecTemplateSetup.MdiParent = frmMain
        frmSpecTemplateSetup.Show()

    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNext.ItemClick
        ' Purpose: Open Spec Sheet form

        Dim i As Integer

        Try
            ' The style is checked before the type, so the user is asked for a style first.
            If udtStyle.StyleNum = "" Then
                sMsg = "Please select a style."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If udtSpecSheet.Type = -1 Then
                sMsg = "Please select a specification sheet type."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            ' Check for invalid table names
            If CheckForInvalidTableName(udtStyle.StyleNum) Then
                ' When either table-name check returns True, the sheet name gets an A_ prefix.
                ' That prefixed name is copied below into the pattern and costing names.
                udtSpecSheet.Name = "A_" & udtSpecSheet.Name
            ElseIf CheckFirstLetterInTableName(udtStyle.StyleNum) Then
                udtSpecSheet.Name = "A_" & udtSpecSheet.Name
            End If

            ' All three edit flags are reset so that only the chosen type's flag can be set, from
            ' its own check function.
            udtSpecSheet.EditFlag = False
            udtPatternSpecSheet.EditFlag = False
            udtCosting.EditFlag = False

            Select Case udtSpecSheet.Type
                Case PATTERNSPECSHEET
                    udtPatternSpecSheet.Name = udtSpecSheet.Name
                    udtPatternSpecSheet.EditFlag = CheckForPatternSpecTableName()

                Case COSTSHEET
                    udtCosting.Name = udtSpecSheet.Name
                    udtCosting.EditFlag = CheckForCostSheetName()

                Case SEWINGSPECSHEET
                    udtSpecSheet.EditFlag = CheckForSewingSpecTableName()

                    ' Templates are copied only when the sewing sheet's EditFlag is False and at
                    ' least one template is selected.
                    udtSpecTemplate.Count = lstTemplates.SelectedItems.Count
                    If udtSpecSheet.EditFlag = False Then
                        If udtSpecTemplate.Count > 0 Then
                            ' ReDim with Count gives Count+1 slots. For example, with 2 selected,
                            ' indices 0 to 2 exist and only 0 and 1 are filled, so Count holds the
                            ' real number of templates.
                            ReDim udtSpecTemplate.Templates(udtSpecTemplate.Count)

                            For i = 0 To udtSpecTemplate.Count - 1
                                udtSpecTemplate.Templates(i) = lstTemplates.SelectedItems(i)
                            Next

                        End If
                    End If

                ' Covers SPECSHEET and any other type value. It uses the same template rule as
                ' sewing sheets but a different table check.
                Case Else
                    udtSpecSheet.EditFlag = CheckForSpecTableName()

                    udtSpecTemplate.Count = lstTemplates.SelectedItems.Count
                    If udtSpecSheet.EditFlag = False Then
                        If udtSpecTemplate.Count > 0 Then
                            ReDim udtSpecTemplate.Templates(udtSpecTemplate.Count)

                            For i = 0 To udtSpecTemplate.Count - 1
                                udtSpecTemplate.Templates(i) = lstTemplates.SelectedItems(i)
                            Next

                        End If
                    End If

            End Select

            ' The form is disposed before the next form opens. Everything the next form needs has
            ' already been placed in the global structures above.
            Me.Dispose()

            Select Case udtSpecSheet.Type
                Case SPECSHEET
                    frmSpecSheet.MdiParent = frmMain
                    frmSpecSheet.Show()

                Case SEWINGSPECSHEET
                    frmSewingSpecSheet.MdiParent = frmMain
                    frmSewingSpecSheet.Show()

                Case COSTSHEET
                    frmCosting.MdiParent = frmMain
                    frmCosting.Show()

                Case PATTERNSPECSHEET
                    frmPatternSpecSheet.MdiParent = frmMain
                    frmPatternSpecSheet.Show()

            End Select

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub tvStyles_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvStyles.NodeMouseClick

        Try
            ' Tree clicks are ignored while the form is still loading.
            If bIsLoading Then Exit Sub
            cboSizeRange.Text = ""
            ' The node's Tag holds the style number. A node whose Tag is Nothing throws here, and
            ' the error is handled in the Catch.
            udtStyle.StyleNum = e.Node.Tag.ToString
            udtSpecSheet.Name = udtStyle.StyleNum

            ' Only garment spec sheets allow choosing a size range. Other types disable the combo
            ' and clear it, and a Type of -1 leaves the combo unchanged.
            Select Case udtSpecSheet.Type
                Case SPECSHEET
                    LoadSizeRangesComboBox()
                    Me.cboSizeRange.Enabled = True

                Case SEWINGSPECSHEET
                    Me.cboSizeRange.Enabled = False
                    cboSizeRange.Text = ""

                Case COSTSHEET
                    Me.cboSizeRange.Enabled = False
                    cboSizeRange.Text = ""

                Case PATTERNSPECSHEET
                    Me.cboSizeRange.Enabled = False
                    cboSizeRange.Text = ""

            End Select


            ' The style record is loaded only when the style number is not empty.
            If udtStyle.StyleNum <> "" Then LoadStyleRecord()

            ' A CGR table name takes precedence over an MGR table name when looking up the size
            ' range name.
            If udtStyle.CGRTableName <> "" Then
                Call GetSizeRangeName(2)
            ElseIf udtStyle.MGRTableName <> "" Then
                Call GetSizeRangeName(1)
            End If

            ' If the style already has a size range and the type is a garment spec sheet, the
            ' range is shown and locked so it cannot be changed here.
            If udtStyle.SizeRange <> "" And udtSpecSheet.Type = SPECSHEET Then
                Me.cboSizeRange.Text = udtStyle.SizeRange
                Me.cboSizeRange.Enabled = False
            End If

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try


    End Sub

    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged
        If bIsLoading Then Exit Sub

        ' The choice is kept in udtShow, so Load applies it the next time the form opens.
        udtShow.StylesExpand = chkExpand.Checked

        Select Case udtShow.StylesExpand
            Case False
                Me.tvStyles.CollapseAll()
            Case True
                Me.tvStyles.ExpandAll()

        End Select


    End Sub

    Private Sub cboShowBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged
        ' Purpose: filter out styles by Body Type.

        If bIsLoading Then Exit Sub
        ' The combo's item index is stored directly as the body type, so the item order and the
        ' body type values must agree.
        udtShow.ShowBodyType = cboShowBodyType.SelectedIndex
        udtGlobal.BodyType = udtShow.ShowBodyType
        ' The nodes are cleared and StyleNum is reset because the previous selection may not
        ' appear in the new list.
        Me.tvStyles.Nodes.Clear()
        Call LoadSpecStylesListBox()
        udtStyle.StyleNum = ""

    End Sub

    Private Sub cboShowGarment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowGarment.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Garment and season filters store the combo text, with All meaning no filter on load.
        udtShow.ShowGarmentType = cboShowGarment.Text
        Call LoadSpecStylesListBox()

    End Sub

    Private Sub cboShowSeason_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowSeason.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtShow.ShowSeason = cboShowSeason.Text
        Call LoadSpecStylesListBox()

    End Sub

    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged
        ' Purpose: filter out styles by Active or All Status
        If bIsLoading Then Exit Sub
        ' Index 2 opens the filter dialog modally instead of reloading the list directly.
        udtShow.ShowView = cboShowView.SelectedIndex

        Select Case udtShow.ShowView
            Case 2
                frmFilter.ShowDialog()

            Case Else
                Call LoadSpecStylesListBox()

        End Select

    End Sub

    Private Sub optSpecSheet0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSpecSheet0.Click, optSpecSheet1.Click, optSpecSheet2.Click, optSpecSheet3.Click
        ' Purpose: Set udtSpecSheet.Type to the clicked spec sheet type

        Try
            ' CType throws if the sender is not a CheckEdit. CInt requires each option's Tag to
            ' hold the number of its sheet type.
            srcChkEdit = CType(sender, CheckEdit)
            udtSpecSheet.Type = CInt(srcChkEdit.Tag)

            ' Delete and Next become available once any type is chosen.
            btnDelete.Enabled = True
            btnNext.Enabled = True

            If srcChkEdit IsNot Nothing Then
                Select Case udtSpecSheet.Type
                    Case SPECSHEET
                        sSpecType = "Garment Specification"
                        btnTemplate.Enabled = True
                        LoadSpecTemplatesListBox()

                    Case SEWINGSPECSHEET
                        sSpecType = "Sewing Specification"
                        btnTemplate.Enabled = True
                        LoadSpecTemplatesListBox()

                    Case COSTSHEET
                        sSpecType = "Costing"
                        ' Costing and pattern sheets use no templates, so the template button is
                        ' disabled and the list is emptied.
                        btnTemplate.Enabled = False
                        lstTemplates.Items.Clear()

                    Case PATTERNSPECSHEET
                        sSpecType = "Pattern Specification"
                        btnTemplate.Enabled = False
                        lstTemplates.Items.Clear()

                End Select
                ' reset selected index before any selections made for templates
                lstTemplates.SelectedIndex = -1

                ' allow user to select style to open the spec sheet
                tvStyles.Enabled = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)


        End Try

    End Sub

    Private Sub cboSizeRange_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSizeRange.SelectedIndexChanged
        ' Each change writes the text straight into udtStyle.SizeRange, and this handler is not
        ' gated by bIsLoading.
        udtStyle.SizeRange = cboSizeRange.Text
    End Sub

End Class
