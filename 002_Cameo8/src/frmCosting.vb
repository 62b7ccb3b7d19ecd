' Designer-attributed partial form deriving from XtraForm, holding a components container plus
' private loading, message, response, save-flag and file-name fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCosting
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private bIsLoading As Boolean
    Private sMsg As String
    Private iResponse As Integer
    Private bSaveCostSheet As Boolean

    Private sFileName As String

End Class
