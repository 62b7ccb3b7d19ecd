' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmPants that 005's
' frmPants does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmPants
    Friend WithEvents chkCrotchPanel As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSkortPanel As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbCrotchWidth As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantHemMove As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optLDarts0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantyLeg1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantyLeg2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantyLeg3 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantyLeg4 As New DevExpress.XtraEditors.CheckEdit

    ''' <summary>Places the bodywear controls above on a Bodywear page of tabAll (modBLBFormLayout).</summary>
    Private Sub frmPants_BLBLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' A new style takes the chart's bodywear defaults for the screen's garment type; this handler
        ' runs before the screen's own Load, whose LoadDesignDefaultsRecord copies them into the settings.
        If gbHideForm = False And gbLoadStyle = False Then LoadBodywearDefaultsRecord(6)
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name.StartsWith("tabBodywear") Then Return
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll)
        ' optLDarts0 is the Dart Style choice None (LDartBtns(0), ResetPantStyles' default): it joins its
        ' siblings in 005's Dart Style group, and the groups under that one move down by the row it adds.
        Dim iBottom As Integer = GroupControl8.Bottom
        AddToOptionGroup(optLDarts0, "optLDarts0", "None", optLDarts4)
        For Each c As Control In XtraTabPage1.Controls
            If c IsNot GroupControl8 AndAlso c.Left = GroupControl8.Left AndAlso c.Top >= iBottom Then c.Top += GroupControl8.Bottom - iBottom
        Next
        AddBodywearGroup(page, "Panty Leg Style", {optPantyLeg1, optPantyLeg2, optPantyLeg3, optPantyLeg4}, {"Hip Cut", "High Hip Cut", "High Cut", "Thigh Cut"}, "optPantyLeg1,optPantyLeg2,optPantyLeg3,optPantyLeg4")
        AddBodywearGroup(page, "Panels", {chkCrotchPanel, chkSkortPanel}, {"Crotch Panel", "Skort Panel"}, "chkCrotchPanel,chkSkortPanel")
        AddBodywearGroup(page, "Settings", {cmbPantLength, cmbCrotchWidth, cmbPantHemMove}, {"Pant Length:", "Crotch Width:", "Pant Hem Move:"}, "cmbPantLength,cmbCrotchWidth,cmbPantHemMove")
        ' The waistline, hemline and closure buttons 004's arrays bind (modBLBControlArrays) take the names
        ' 004's Case lists and its own screens (frmActivewear) give their numbers; 005's buttons in those
        ' groups that 004 gives no number are hidden, and the rows close up (Ribbing under Drawstring, the
        ' hemlines Ribbing and Handkerchief under Casing).
        optWaist1.Text = "Casing" : optWaist2.Text = "Waistband" : optWaist3.Text = "Drawstring" : optWaist4.Text = "Ribbing"
        optHem3.Text = "Ruffles" : optHem6.Text = "Godets" : optHem7.Text = "Handkerchief" : optHem8.Text = "Ribbing" : optHem9.Text = "Casing"
        optClosure2.Text = "Front Zipper" : optClosure3.Text = "Back Zipper" : optClosure4.Text = "Side Zipper"
        For Each opt As Control In {optWaist5, optWaist6, optWaist7, optWaist8, optWaist9, optWaist10, optWaist11, optWaist12, optHem10, optHem11, optHem12, optHem14, optClosure5, optClosure6, optClosure7, optClosure8, optClosure9, optClosure10, optClosure15, optClosure16}
            opt.Visible = False
        Next
        optWaist4.Top = optWaist7.Top
        optHem7.Top = optHem8.Top : optHem8.Top = optHem10.Top
    End Sub

    Private Sub optLDarts_BLBClick(sender As Object, e As EventArgs) Handles optLDarts0.Click
        If bIsLoading Then Return
        udtStyle.LDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LDarts = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LDarts")
    End Sub

    Private Sub optPantyLeg_BLBClick(sender As Object, e As EventArgs) Handles optPantyLeg1.Click, optPantyLeg2.Click, optPantyLeg3.Click, optPantyLeg4.Click
        If bIsLoading Then Return
        udtStyle.LeotardLegStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LeotardLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LeotardLegStyle")
    End Sub

    Private Sub chkCrotchPanel_BLBChanged(sender As Object, e As EventArgs) Handles chkCrotchPanel.CheckedChanged
        If bIsLoading Then Return
        udtStyle.CrotchPanel = chkCrotchPanel.Checked
        SetStyleOptions("CrotchPanel")
    End Sub

    Private Sub cmbCrotchWidth_BLBChanged(sender As Object, e As EventArgs) Handles cmbCrotchWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCrotchWidth.Text) Then Return
        udtSetting.CrotchWidth = CDbl(cmbCrotchWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPantHemMove_BLBChanged(sender As Object, e As EventArgs) Handles cmbPantHemMove.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPantHemMove.Text) Then Return
        udtSetting.PantHemMove = CDbl(cmbPantHemMove.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub
End Class
