Partial Public Class frmSlopers
    ' The sloper layout has no back torso dart position combo; LoadSloperControlArrays still names it
    ' and the combo routines skip it while it is Nothing.
    Friend WithEvents cmbBTorsoDartPos As DevExpress.XtraEditors.ComboBoxEdit
End Class
