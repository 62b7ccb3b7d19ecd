' The sloper controls 010's code uses that 005's frmSlopers (linked read-only) lacks.
Partial Public Class frmSlopers
    Friend WithEvents cmbBShoulderDartLen As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbBShoulderDartLen"}
    Friend WithEvents cmbBTorsoDartPosition As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbBTorsoDartPosition"}
    Friend WithEvents cmbBUDartLength As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbBUDartLength"}
    Friend WithEvents cmbCfExtension As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbCfExtension"}
    Friend WithEvents cmbDartWidth As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbDartWidth"}
    Friend WithEvents cmbFTorsoDartPosition As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbFTorsoDartPosition"}
    Friend WithEvents cmbFUDartLength As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbFUDartLength"}
    Friend WithEvents cmbNeckSplit As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbNeckSplit"}
    Friend WithEvents cmbPantHemMove As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbPantHemMove"}
    Friend WithEvents cmbStretch As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbStretch"}
    Friend WithEvents cmbTummyAdj As New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbTummyAdj"}
    Friend WithEvents optBDarts0 As New DevExpress.XtraEditors.CheckEdit With {.Name = "optBDarts0"}
    Friend WithEvents optBDarts1 As New DevExpress.XtraEditors.CheckEdit With {.Name = "optBDarts1"}
    Friend WithEvents optBDarts2 As New DevExpress.XtraEditors.CheckEdit With {.Name = "optBDarts2"}
    Friend WithEvents optBDarts3 As New DevExpress.XtraEditors.CheckEdit With {.Name = "optBDarts3"}
    Friend WithEvents optBDarts4 As New DevExpress.XtraEditors.CheckEdit With {.Name = "optBDarts4"}
    Friend WithEvents optFWaistDarts0 As New DevExpress.XtraEditors.CheckEdit With {.Name = "optFWaistDarts0"}
End Class
