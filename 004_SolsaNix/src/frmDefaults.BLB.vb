' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmDefaults that 005's
' frmDefaults does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmDefaults
    Friend WithEvents cmbBStrapOffset As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBraBand As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBraHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartOverride As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFStrapOffset As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideHipPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideWaistPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveShortLen As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveThreeQtrLen As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveWristLen As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbStrapWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbUnderarmHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optBraShape0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape3 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape4 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit3 As New DevExpress.XtraEditors.CheckEdit

    ''' <summary>Places the bodywear controls above on a Bodywear page of tabAll (modBLBFormLayout).</summary>
    Private Sub frmDefaults_BLBLoad(sender As Object, e As EventArgs) Handles Me.Load
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name.StartsWith("tabBodywear") Then Return
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll)
        AddBodywearGroup(page, "Waist Fit", {optWaistFit1, optWaistFit2, optWaistFit3}, {"Fitted", "Semi-Fitted", "Unfitted"}, "optWaistFit1,optWaistFit2,optWaistFit3")
        AddBodywearGroup(page, "Bra Cup Shape", {optBraShape4, optBraShape3, optBraShape2, optBraShape1, optBraShape0}, {"Roundest", "Round", "Oval", "Flat", "Minimizer"}, "optBraShape4,optBraShape3,optBraShape2,optBraShape1,optBraShape0")
        AddBodywearGroup(page, "Sideseam Placement", {cmbSideWaistPoint, cmbSideHipPoint}, {"Side/Waist Point:", "Side/Hip Point:"}, "cmbSideWaistPoint,cmbSideHipPoint")
        AddBodywearGroup(page, "Foundation Settings", {cmbBraHeight, cmbUnderarmHeight, cmbCfHeight, cmbCfWidth, cmbCbHeight, cmbBraBand, cmbStrapWidth, cmbFStrapOffset, cmbBStrapOffset, cmbCrotchWidth, cmbDartOverride}, {"Bra Upper Cup Height:", "Bra Underarm Height:", "Bra Center Piece Height:", "Bra Center Piece Width:", "Bra Center Back Height:", "Bra Lower Band Width:", "Bra Strap Width:", "Front Strap Offset:", "Back Strap Offset:", "Crotch Width:", "Dart Override:"}, "cmbBraHeight,cmbUnderarmHeight,cmbCfHeight,cmbCfWidth,cmbCbHeight,cmbBraBand,cmbStrapWidth,cmbFStrapOffset,cmbBStrapOffset,cmbCrotchWidth,cmbDartOverride")
        ' The sleeve length combos 004's defaults code reads (DcmbSleeve*Len) take the places of 005's
        ' cmbSleeveShort/Three/Wrist in the Sleeve Length/Hem group, which 004's code never reads.
        For Each pair As Control() In New Control()() {New Control() {cmbSleeveShort, cmbSleeveShortLen}, New Control() {cmbSleeveThree, cmbSleeveThreeQtrLen}, New Control() {cmbSleeveWrist, cmbSleeveWristLen}}
            pair(1).Bounds = pair(0).Bounds
            pair(0).Parent.Controls.Add(pair(1))
            pair(0).Visible = False
        Next
    End Sub

    ''' <summary>Reset's factory settings of 004's own: the bra's, the waist fit, the strap and crotch widths.</summary>
    Private Sub LoadPartFactorySettings()
        GetBodywearFactorySettings()
    End Sub

    ''' <summary>
    ''' After the screen's Load (which points the shared control names at this screen and fills the
    ''' design and fit combos) the bra and strap combos get their lists, and the design defaults'
    ''' controls show the defaults (ResetDesignDefaultsFormControls, as Reset does after the factory
    ''' defaults), so Save reads a value from each.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        LoadBraComboBoxes()
        ResetDesignDefaultsFormControls()
    End Sub
End Class
