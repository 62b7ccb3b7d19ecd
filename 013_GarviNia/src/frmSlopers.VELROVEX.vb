' Controls 013's code (EnableSloperControls, ResetSloperStyles, modVELSANIAControlArrays.women.vb) drives
' on frmSlopers that 005's children's frmSlopers does not hold: the women's neck split, dart point, upper
' dart, back shoulder dart, back torso dart position, side point and pant hem move boxes and the back dart
' buttons (UBDartBtns 0-4), created with the form and placed on a Women page of tabAll (004's
' modBLBFormLayout).
Partial Public Class frmSlopers
    Friend WithEvents cmbNeckSplit As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFUDartLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBUDartLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtVert As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartPtHorz As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartOverride As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBShoulderDartLen As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBTorsoDartPosition As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideWaistPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideHipPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantHemMove As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optBDarts0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts3 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts4 As New DevExpress.XtraEditors.CheckEdit

    Private Sub frmSlopers_WomenLoad(sender As Object, e As EventArgs) Handles Me.Load
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name = "tabWomen" Then Return
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll, "Women")
        AddBodywearGroup(page, "Back Darts", {optBDarts0, optBDarts1, optBDarts2, optBDarts3, optBDarts4},
            {"No Darts", "Shoulder", "Neckline", "Armscye", "Center Back"}, "optBDarts0,optBDarts1,optBDarts2,optBDarts3,optBDarts4")
        AddBodywearGroup(page, "Settings", {cmbNeckSplit, cmbFUDartLength, cmbBUDartLength, cmbDartPtVert, cmbDartPtHorz, cmbDartOverride,
            cmbBShoulderDartLen, cmbBTorsoDartPosition, cmbSideWaistPoint, cmbSideHipPoint, cmbPantHemMove},
            {"Neck Split:", "Front Dart Length:", "Back Dart Length:", "Dart Point Vertical:", "Dart Point Horizontal:", "Dart Override:",
            "Shoulder Dart Length:", "Back Dart Position:", "Side Waist Point:", "Side Hip Point:", "Pant Hem Move:"},
            "cmbNeckSplit,cmbFUDartLength,cmbBUDartLength,cmbDartPtVert,cmbDartPtHorz,cmbDartOverride,cmbBShoulderDartLen,cmbBTorsoDartPosition,cmbSideWaistPoint,cmbSideHipPoint,cmbPantHemMove")
    End Sub
End Class
