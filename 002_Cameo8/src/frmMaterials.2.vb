Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports FocusedTextBox
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins

Partial Public Class frmMaterials
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Events"
    Private Sub frmMaterials_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' While this is True, change handlers that test bIsLoading skip their updates. That
            ' keeps the values set below during setup from being written back into udtMaterial.
            bIsLoading = True

            ' Appearance
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' enable form and tooltip validations
            giStylesFormFlag = 2                           ' [2] Materials form flag is used in certain Validation functions
            gsFormFlag = Me.Name

            ' Runs before any list or combo is filled.
            LoadMaterialsArrays()

            ' Type
            cboType.Properties.Items.Add("Material")
            cboType.Properties.Items.Add("Trim")
            cboType.Properties.Items.Add("Notion")
            ' Setting the combo text does not set the record type here, so udtMaterial.Type is set
            ' separately to match.
            cboType.Text = "Material"                   ' Set default selection in the find combo
            udtMaterial.Type = "Material"               ' arbitrary starting point

            ' Status
            cboShowType.Properties.Items.Add("All")
            cboShowType.Properties.Items.Add("Material")
            cboShowType.Properties.Items.Add("Trim")
            cboShowType.Properties.Items.Add("Notion")
            cboShowType.Text = "All"                    ' Set default selection in the find combo

            ' View
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active")
            cboShowView.Text = "Show All"               ' Set default selection in the find combo

            ' These defaults match the "All" selection given to cboShowType above.
            udtShow.ShowMaterialType = "All"            ' Default form load
            udtShow.ShowMaterialGroup = "All"           ' Default form load

            ' Only 0 and 1 are handled. Any other iUnits value leaves cboUnits empty. Both lists
            ' hold 14 entries, and Pc, Doz and Grs appear in both.
            Select Case udtGlobal.iUnits
                Case 0  ' English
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
                Case 1  ' Metric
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
            End Select

            LoadMaterialsListBox()
            LoadVendorsComboBox()                       ' Materials Vendor combo box
            LoadMaterialGroups()                        ' Materials group treeview 
            LoadShowMaterialGroups()                    ' Materials show group treeview 
            LoadConstruction()                          ' Materials construction combo box
            LoadSpreadTypes()                           ' Materials rotation spread combo box
            LoadDirectionCombo()                        ' Materials rotation direction combo box
            ' Set while bIsLoading is still True. The tree is then expanded or collapsed directly
            ' rather than relying on the check box's handler.
            chkExpand.Checked = udtShow.StylesExpand

            Select Case udtShow.StylesExpand
                Case False
                    tvMaterials.CollapseAll()
                Case True
                    tvMaterials.ExpandAll()
            End Select

            ' When gbCommaSep is True, these numeric boxes swap a typed period for a comma as the
            ' decimal separator.
            txtWidth.ReplacePeriod = gbCommaSep                     ' Replace period with commas (decimal)
            txtWeight.ReplacePeriod = gbCommaSep                    ' Replace period with commas (decimal)
            txtTSelvage.ReplacePeriod = gbCommaSep                  ' Replace period with commas (decimal)
            txtBSelvage.ReplacePeriod = gbCommaSep                  ' Replace period with commas (decimal)
            txtSize.ReplacePeriod = gbCommaSep                      ' Replace period with commas (decimal)
            txtQtyBought.ReplacePeriod = gbCommaSep                 ' Replace period with commas (decimal)
            txtQtyLeft.ReplacePeriod = gbCommaSep                   ' Replace period with commas (decimal) 
            txtPrice.ReplacePeriod = gbCommaSep                     ' Replace period with commas (decimal) 

            ' In release mode the summary text cannot be edited.
            rtfEdit.ReadOnly = gbReleaseMode

            ' Set last, after all loads. Anything above that touched Active is overridden, so a
            ' new record starts as active.
            udtMaterial.Active = True                               ' force Active to true

        Catch ex As Exception
            ' The error is reported and the form stays open, with whatever lists were filled
            ' before the failure.
            GeneralError(MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' Reset in Finally so that a failure partway through loading still re-enables the
            ' change handlers. Otherwise chkActive_CheckedChanged would go on ignoring every user
            ' click.
            bIsLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Changes are copied to udtMaterial.Active only after loading ends. This keeps a programmatic
    ''' set during setup from overwriting the Active value.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkMaterialActive.CheckedChanged
        If Not bIsLoading Then udtMaterial.Active = chkMaterialActive.Checked
    End Sub

#End Region

End Class
