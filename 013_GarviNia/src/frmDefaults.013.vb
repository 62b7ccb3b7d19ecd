' Boxes 013's defaults code reads and 005's frmDefaults (linked) lacks: the flare depth (SaveDesignDefaultGlobals)
' and the women's fit boxes (SaveFitDefaultGlobals, ResetFitGarmentDefaultsFormControls). Created with the form and
' placed on a Women page of tabAll (004's modBLBFormLayout) after frmDefaults_Load. The shared names of these and of
' the form's own neck split, pant hem move and tummy boxes, which 005's LoadDefaultsControlArrays leaves unset, are
' aimed at this screen, each box showing its default.
Partial Class frmDefaults
    Friend WithEvents cmbFlareDepth, cmbSideWaistPoint, cmbSideHipPoint, cmbBShoulderDartLen, cmbDartOverride, cmbDartPtVert,
        cmbDartPtHorz As New DevExpress.XtraEditors.ComboBoxEdit

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll, "Women")
        AddBodywearGroup(page, "Women's Fit", {cmbSideWaistPoint, cmbSideHipPoint, cmbBShoulderDartLen, cmbDartOverride, cmbDartPtVert, cmbDartPtHorz},
            {"Side/Waist Point:", "Side/Hip Point:", "Shoulder Dart:", "Dart Override:", "Dart Pt Vert:", "Dart Pt Horz:"},
            "cmbSideWaistPoint,cmbSideHipPoint,cmbBShoulderDartLen,cmbDartOverride,cmbDartPtVert,cmbDartPtHorz")
        AddBodywearGroup(page, "Skirt", {cmbFlareDepth}, {"Flare Depth:"}, "cmbFlareDepth")
        modGlobalControls.cmbFlareDepth = cmbFlareDepth
        modGlobalControls.cmbSideWaistPoint = cmbSideWaistPoint
        modGlobalControls.cmbSideHipPoint = cmbSideHipPoint
        modGlobalControls.cmbBShoulderDartLen = cmbBShoulderDartLen
        modGlobalControls.cmbDartOverride = cmbDartOverride
        modGlobalControls.cmbDartPtVert = cmbDartPtVert
        modGlobalControls.cmbDartPtHorz = cmbDartPtHorz
        modGlobalControls.cmbNeckSplit = cmbNeckSplit
        modGlobalControls.cmbPantHemMove = cmbPantHemMove
        modGlobalControls.cmbTummyAdj = cmbTummyAdj
        cmbSideWaistPoint.Text = RoundNum(udtDefault.SideWaistPoint * udtGlobal.dUnits).ToString
        cmbSideHipPoint.Text = RoundNum(udtDefault.SideHipPoint * udtGlobal.dUnits).ToString
        cmbBShoulderDartLen.Text = RoundNum(udtDefault.BShoulderDartLength * udtGlobal.dUnits).ToString
        cmbDartOverride.Text = RoundNum(udtDefault.DartOverride * udtGlobal.dUnits).ToString
        cmbDartPtVert.Text = RoundNum(udtDefault.BustDepth * udtGlobal.dUnits).ToString
        cmbDartPtHorz.Text = RoundNum(udtDefault.BustPoint * udtGlobal.dUnits).ToString
        cmbNeckSplit.Text = RoundNum(udtDefault.NeckSplit * udtGlobal.dUnits).ToString
        cmbPantHemMove.Text = RoundNum(udtDefault.PantHemMove * udtGlobal.dUnits).ToString
        cmbTummyAdj.Text = RoundNum(udtDefault.TummyAdj * udtGlobal.dUnits).ToString
        cmbFlareDepth.Text = RoundNum(udtDefault.FlareDepth * udtGlobal.dUnits).ToString
    End Sub
End Class
