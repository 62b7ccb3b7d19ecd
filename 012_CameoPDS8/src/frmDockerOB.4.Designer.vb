Partial Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
    Friend WithEvents cmdSizeSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstSizes As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents cmdSizeHide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSizeShow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraNameGroup As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl21 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboSizes As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboSizeRange As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdNameGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtPatternName As FocusedTextBox.FocusedTextBox
    Friend WithEvents fraSymSelect As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl42 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdSymSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSymSelect As FocusedTextBox.FocusedTextBox
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraRL As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdRLApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optRL5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRL4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRL3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRL2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRL1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRL0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraSE As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl40 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdSEApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSE3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE0 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents imglstStyle As System.Windows.Forms.ImageList
    Friend WithEvents imglstObjects As System.Windows.Forms.ImageList
    Friend WithEvents imgOMColorList As System.Windows.Forms.ImageList
    Friend WithEvents cboSFStyle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboCHType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents fraBF As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnBFReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBFApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkBF0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents fraTF As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkTF6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF2 As DevExpress.XtraEditors.CheckEdit
#End Region 
End Class
