Partial Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents LabelControl91 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents optHem10 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optHem8 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optSheathLength1 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents grpPantWaist As DevExpress.XtraEditors.GroupControl

    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl

    Friend WithEvents optWaist12 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optWaist3 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optBWaistStyle3 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optFWaistStyle3 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents grpFTorsoDarts As DevExpress.XtraEditors.GroupControl

    Friend WithEvents XtraScrollableControl16 As DevExpress.XtraEditors.XtraScrollableControl

    Friend WithEvents optFTorsoDarts2 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optFTorsoDarts4 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optFTorsoDarts3 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optFTorsoDarts1 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optFTorsoDarts0 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optBTorsoDarts2 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents grpBTorsoDarts As DevExpress.XtraEditors.GroupControl

    Friend WithEvents XtraScrollableControl17 As DevExpress.XtraEditors.XtraScrollableControl

    Friend WithEvents optBTorsoDarts1 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optBTorsoDarts0 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optBTorsoDarts4 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optBTorsoDarts3 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents cmbStrapWidth As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents optBClosure20 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents cmbZipperType As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents optPlacket3 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl

    Friend WithEvents rtfDefaults As DevExpress.XtraRichEdit.RichEditControl

    Friend WithEvents rtfDimensions As DevExpress.XtraRichEdit.RichEditControl

    Friend WithEvents XtraScrollableControl22 As DevExpress.XtraEditors.XtraScrollableControl

    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents optBClosure5 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents grpCollarStyle As DevExpress.XtraEditors.GroupControl

    Friend WithEvents XtraScrollableControl31 As DevExpress.XtraEditors.XtraScrollableControl

    Friend WithEvents optCollarLine1 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optCollarLine3 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents optCollarLine2 As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents cmbCollarBandHeight As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents cmbCollarBandWidth As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents chkCollarBand As DevExpress.XtraEditors.CheckEdit
End Class
