' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmSwimwear that 005's
' frmSwimwear does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmSwimwear
    ''' <summary>
    ''' Each control exists once the form is constructed, and WithEvents lets the Handles clauses
    ''' below attach to it then. frmSwimwear_BLBLoad gives the controls their pages, captions and
    ''' groups, so a control added here also needs a place in one of its AddBodywearGroup calls.
    ''' </summary>
    Friend WithEvents chkCrotchPanel As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbArmhole As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbDrop As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbExtension As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfDrop As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfExtension As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFlare As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantyStretch As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRaiseWaistline As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderHeight As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSsDrop As New DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Each of the four style lists gets a group of its own with a single empty caption, since the
    ''' list shows its own entries.
    ''' </summary>
    Friend WithEvents lstBNeckStyles As New DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstBodiceStyle As New DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstFNeckStyles As New DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstSkirtStyles As New DevExpress.XtraEditors.ImageListBoxControl
    ''' <summary>
    ''' The option boxes carry their style code in Tag, and each click handler below reads it with
    ''' CInt. A Tag that is not an integer throws there, and an empty Tag becomes 0.
    ''' </summary>
    Friend WithEvents optBodLength0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodLength1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodLength2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts2 As New DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' optLegCut6 sits in the Leg Style group and shares the leotard leg handler, so Flounced is
    ''' saved as a LeotardLegStyle code like the five cuts.
    ''' </summary>
    Friend WithEvents optLegCut6 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle3 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle4 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegStyle5 As New DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' optPanties6 is the one box here not placed on a Bodywear page: AddToOptionGroup puts it
    ''' beside optPanties4.
    ''' </summary>
    Friend WithEvents optPanties6 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit3 As New DevExpress.XtraEditors.CheckEdit

    ''' <summary>Places the bodywear controls above on the Bodywear pages of tabAll, optPanties6 with its
    ''' siblings in Panty Style (modBLBFormLayout).</summary>
    Private Sub frmSwimwear_BLBLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' A new style takes the chart's bodywear defaults for the screen's garment type; this handler
        ' runs before the screen's own Load, whose LoadDesignDefaultsRecord copies them into the settings.
        If gbHideForm = False And gbLoadStyle = False Then LoadBodywearDefaultsRecord(12)
        ' the panties' stretch reduction of the panty stretch the screen shows (its list starts at No Stretch)
        GetPantyStretchReduction()
        ' the screen's bodices are 005's: 004's DrawSwimwear drafts no Flounced one
        optBodiceStyle4.Visible = False
        ' When the last page of tabAll already has a name starting with tabBodywear, page building
        ' stops here, so a second Load does not add the groups twice. The three steps above still
        ' run each time. AndAlso keeps an empty tabAll from being indexed at -1.
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name.StartsWith("tabBodywear") Then Return
        ' Chevron is added to the panty group before the pages are built, and its click goes to
        ' optPanties_BLBClick below.
        AddToOptionGroup(optPanties6, "optPanties6", "Chevron", optPanties4)
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll)
        ' Each call passes the controls, their captions in the same order and their names as one
        ' comma list in the same order. When a control is added or removed, all three must change
        ' together.
        AddBodywearGroup(page, "Waist Fit", {optWaistFit1, optWaistFit2, optWaistFit3}, {"Fitted", "Semi-Fitted", "Unfitted"}, "optWaistFit1,optWaistFit2,optWaistFit3")
        AddBodywearGroup(page, "Waist Style", {optBodLength0, optBodLength1, optBodLength2}, {"No Waistline", "Waist", "Empire"}, "optBodLength0,optBodLength1,optBodLength2")
        AddBodywearGroup(page, "Front Styleline", {optFDarts0, optFDarts1}, {"No Styleline", "Shoulder Princess"}, "optFDarts0,optFDarts1")
        AddBodywearGroup(page, "Panty Styleline", {optLDarts0, optLDarts1, optLDarts2}, {"None", "Princess", "Shirred"}, "optLDarts0,optLDarts1,optLDarts2")
        ' The crotch panel is a check box inside the leg group, but it has its own CheckedChanged
        ' handler. It is therefore stored apart from the leg cut and can be on with any of them.
        AddBodywearGroup(page, "Leg Style", {optLeotardLegStyle1, optLeotardLegStyle2, optLeotardLegStyle3, optLeotardLegStyle4, optLeotardLegStyle5, optLegCut6, chkCrotchPanel}, {"Hip Cut", "High Hip Cut", "High Cut", "Thigh Cut", "Little Boy", "Flounced", "Crotch Panel"}, "optLeotardLegStyle1,optLeotardLegStyle2,optLeotardLegStyle3,optLeotardLegStyle4,optLeotardLegStyle5,optLegCut6,chkCrotchPanel")
        ' A list gets one empty caption, which keeps the caption array the same length as the
        ' control array.
        AddBodywearGroup(page, "Front Neck", {lstFNeckStyles}, {""}, "lstFNeckStyles")
        AddBodywearGroup(page, "Back Neck", {lstBNeckStyles}, {""}, "lstBNeckStyles")
        AddBodywearGroup(page, "Bodice Style", {lstBodiceStyle}, {""}, "lstBodiceStyle")
        AddBodywearGroup(page, "Skirt Style", {lstSkirtStyles}, {""}, "lstSkirtStyles")
        page = AddBodywearPage(tabAll, "Bodywear Settings")
        ' Each combo here has its own SelectedIndexChanged handler below that parses the text and
        ' divides it by udtGlobal.dUnits. The captions are only labels.
        AddBodywearGroup(page, "Settings", {cmbArmhole, cmbLength, cmbFlare, cmbShoulderLength, cmbShoulderHeight, cmbShoulderPoint, cmbRaiseWaistline, cmbCfExtension, cmbCbExtension}, {"Armhole Depth:", "Sheath Length:", "Flare:", "Shoulder Length:", "Shoulder Height:", "Shoulder Point:", "Raise Waistline:", "Cf/Extension:", "Cb/Extension:"}, "cmbArmhole,cmbLength,cmbFlare,cmbShoulderLength,cmbShoulderHeight,cmbShoulderPoint,cmbRaiseWaistline,cmbCfExtension,cmbCbExtension")
        ' Panty stretch is read by list position rather than by value, so it is the one combo not
        ' converted with dUnits.
        AddBodywearGroup(page, "Panty Stretch", {cmbPantyStretch}, {""}, "cmbPantyStretch")
        AddBodywearGroup(page, "Neckline Settings", {cmbNeckWidth, cmbNeckPoint}, {"Neck Width:", "Neck Point:"}, "cmbNeckWidth,cmbNeckPoint")
        AddBodywearGroup(page, "Adjustments", {cmbCfDrop, cmbCbDrop, cmbSsDrop}, {"Cf/Waist Drop:", "Cb/Waist Drop:", "Side/Waist Drop:"}, "cmbCfDrop,cmbCbDrop,cmbSsDrop")
    End Sub

    ''' <summary>
    ''' After the screen's Load, whose style rules are 005's (SetSwimwearStyleOptions("Style"):
    ''' EnableSwimwearStyles), a new style takes 004's swimwear rules as a pick in the style list does
    ''' (SetStyleOptions("Style"): ResetSwimwearStyles), and is drafted with them: the Maillot's waist
    ''' fit is Fitted there, not the design default's Unfitted, which drafts it without side seams.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        ' = binds tighter than And, so this is true only when both flags are False, the same test
        ' frmSwimwear_BLBLoad uses. It is taken before MyBase.OnLoad, which raises Load and runs
        ' that handler and the screen's own Load.
        Dim bNewStyle As Boolean = gbHideForm = False And gbLoadStyle = False
        MyBase.OnLoad(e)
        ' This is called after the base load so its rules are the last ones applied. Moved before
        ' MyBase.OnLoad, the Load handlers would set theirs on top.
        If bNewStyle Then SetStyleOptions("Style")
    End Sub

    ''' <summary>
    ''' Handling Click rather than CheckedChanged means only the box the user picks writes udtStyle.
    ''' While bIsLoading is set, nothing is written and no rules run.
    ''' </summary>
    Private Sub optWaistFit_BLBClick(sender As Object, e As EventArgs) Handles optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click
        If bIsLoading Then Return
        ' The sender is one of the three waist fit boxes, so the cast to CheckEdit holds. Its Tag
        ' becomes the numeric code and its Text the name kept beside it.
        udtStyle.WaistFit = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.WaistFit = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        ' The key names the choice that changed for SetStyleOptions, and each handler passes its
        ' own.
        SetStyleOptions("WaistFit")
    End Sub

    Private Sub optBodLength_BLBClick(sender As Object, e As EventArgs) Handles optBodLength0.Click, optBodLength1.Click, optBodLength2.Click
        If bIsLoading Then Return
        ' The Waist Style choices (No Waistline, Waist, Empire) are stored in ULength, not in a
        ' field named after the group.
        udtStyle.ULength = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.ULength = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("ULength")
    End Sub

    Private Sub optFDarts_BLBClick(sender As Object, e As EventArgs) Handles optFDarts0.Click, optFDarts1.Click
        If bIsLoading Then Return
        udtStyle.FDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.FDarts = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("FDarts")
    End Sub

    Private Sub optLDarts_BLBClick(sender As Object, e As EventArgs) Handles optLDarts0.Click, optLDarts1.Click, optLDarts2.Click
        If bIsLoading Then Return
        ' Panty Styleline writes LDarts, and the key passed on is the field's name, as in the
        ' neighbouring handlers.
        udtStyle.LDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LDarts = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LDarts")
    End Sub

    ''' <summary>
    ''' One handler serves all six leg boxes, Flounced included, and each passes the same
    ''' LeotardLegStyle key.
    ''' </summary>
    Private Sub optLeotardLegStyle_BLBClick(sender As Object, e As EventArgs) Handles optLeotardLegStyle1.Click, optLeotardLegStyle2.Click, optLeotardLegStyle3.Click, optLeotardLegStyle4.Click, optLeotardLegStyle5.Click, optLegCut6.Click
        If bIsLoading Then Return
        udtStyle.LeotardLegStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LeotardLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LeotardLegStyle")
    End Sub

    Private Sub optPanties_BLBClick(sender As Object, e As EventArgs) Handles optPanties6.Click
        If bIsLoading Then Return
        ' Only the Chevron box is wired here. It writes LStyle and passes the key SwimwearPanties
        ' rather than the field's name.
        udtStyle.LStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SwimwearPanties")
    End Sub

    Private Sub chkCrotchPanel_BLBChanged(sender As Object, e As EventArgs) Handles chkCrotchPanel.CheckedChanged
        ' CheckedChanged also fires when code sets Checked, so the bIsLoading test keeps loading
        ' from rerunning the rules.
        If bIsLoading Then Return
        ' The crotch panel is kept as the Boolean itself, and no display text is stored for it.
        udtStyle.CrotchPanel = chkCrotchPanel.Checked
        SetStyleOptions("CrotchPanel")
    End Sub

    Private Sub cmbPantyStretch_BLBChanged(sender As Object, e As EventArgs) Handles cmbPantyStretch.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, and that case returns before -1 could be
        ' stored.
        If bIsLoading Or cmbPantyStretch.SelectedIndex < 0 Then Return
        ' The stored type is the list position, so reordering the list's entries changes what a
        ' saved value means.
        udtSetting.PantyStretchType = cmbPantyStretch.SelectedIndex
        udtStyleText.PantyStretch = cmbPantyStretch.Text
        ' Stretch is a setting, so it goes to EnableSettingsByStyle with its own key instead of to
        ' SetStyleOptions.
        EnableSettingsByStyle("PantyStretch")
    End Sub

    Private Sub cmbShoulderLength_BLBChanged(sender As Object, e As EventArgs) Handles cmbShoulderLength.SelectedIndexChanged
        ' Text that IsNumeric rejects, such as a blank entry, returns early and keeps the old
        ' setting.
        If bIsLoading Or Not IsNumeric(cmbShoulderLength.Text) Then Return
        ' The shown value is divided by udtGlobal.dUnits before it is stored; for example, text 3
        ' with dUnits 2 stores 1.5.
        udtSetting.ShoulderLength = CDbl(cmbShoulderLength.Text) / udtGlobal.dUnits
        ' The measurement handlers pass an empty key, unlike the panty stretch handler.
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbShoulderHeight_BLBChanged(sender As Object, e As EventArgs) Handles cmbShoulderHeight.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbShoulderHeight.Text) Then Return
        udtSetting.ShoulderHeight = CDbl(cmbShoulderHeight.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbShoulderPoint_BLBChanged(sender As Object, e As EventArgs) Handles cmbShoulderPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbShoulderPoint.Text) Then Return
        udtSetting.ShoulderPoint = CDbl(cmbShoulderPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbRaiseWaistline_BLBChanged(sender As Object, e As EventArgs) Handles cmbRaiseWaistline.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbRaiseWaistline.Text) Then Return
        ' The Raise Waistline combo writes udtSetting.RaiseWaist.
        udtSetting.RaiseWaist = CDbl(cmbRaiseWaistline.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCfExtension_BLBChanged(sender As Object, e As EventArgs) Handles cmbCfExtension.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCfExtension.Text) Then Return
        udtSetting.CfExtension = CDbl(cmbCfExtension.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCbExtension_BLBChanged(sender As Object, e As EventArgs) Handles cmbCbExtension.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCbExtension.Text) Then Return
        udtSetting.CbExtension = CDbl(cmbCbExtension.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNeckWidth_BLBChanged(sender As Object, e As EventArgs) Handles cmbNeckWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNeckWidth.Text) Then Return
        ' Neck width and neck point come from the Neckline Settings group and are stored the same
        ' way as the other measurements.
        udtSetting.NeckWidth = CDbl(cmbNeckWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNeckPoint_BLBChanged(sender As Object, e As EventArgs) Handles cmbNeckPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNeckPoint.Text) Then Return
        udtSetting.NeckPoint = CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCfDrop_BLBChanged(sender As Object, e As EventArgs) Handles cmbCfDrop.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCfDrop.Text) Then Return
        ' The three waist drops in the Adjustments group go to CfDrop, CbDrop and SsDrop, one
        ' handler each, all divided by dUnits.
        udtSetting.CfDrop = CDbl(cmbCfDrop.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCbDrop_BLBChanged(sender As Object, e As EventArgs) Handles cmbCbDrop.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCbDrop.Text) Then Return
        udtSetting.CbDrop = CDbl(cmbCbDrop.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSsDrop_BLBChanged(sender As Object, e As EventArgs) Handles cmbSsDrop.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSsDrop.Text) Then Return
        udtSetting.SsDrop = CDbl(cmbSsDrop.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub
End Class
