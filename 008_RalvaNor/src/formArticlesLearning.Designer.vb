<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formArticlesLearning
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
