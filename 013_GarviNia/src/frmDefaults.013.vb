' 005's frmDefaults (linked) lacks the two boxes the 013 defaults code also sets.
Partial Class frmDefaults
    Friend WithEvents cmbFlareDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSheathShort As DevExpress.XtraEditors.ComboBoxEdit
End Class
