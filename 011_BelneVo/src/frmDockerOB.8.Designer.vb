Partial Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cboStyle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents cboColorEdit As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Public WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents btnWidth4 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnWidth3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnWidth2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnWidth1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnWidth0 As DevExpress.XtraEditors.CheckButton
    Public WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents chkOPDefaults As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraSY As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl19 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdSYApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkSY As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtSY As FocusedTextBox.FocusedTextBox
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraOM As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkOM15 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdOMSelect15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkOM14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdOMSelect14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkOM0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOM1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOM2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOM3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOM4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOM5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOM6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOM7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOM8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdOMSelect8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOMSelect0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkOM9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOM10 As DevExpress.XtraEditors.CheckEdit

End Class
