' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmSkirts that 005's
' frmSkirts does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmSkirts
    Friend WithEvents cmbLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPanelWidth As New DevExpress.XtraEditors.ComboBoxEdit
End Class
