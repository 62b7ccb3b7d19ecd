' Partial DevExpress XtraForm class that declares its check boxes, combo boxes, label and
' scrollable container together with a few private fields.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this partial class handle these editors' events through Handles
    ''' clauses, and Friend makes them reachable anywhere in the assembly.
    ''' </summary>
    Friend WithEvents optCollarLine2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbCollarBandHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollarBandWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkCollarBand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSsDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLowWaist As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSkirtGathers As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Dim at class level makes these fields Private; they start as False, 0 and Nothing until
    ''' assigned.
    ''' </summary>
    Dim bIsLoading As Boolean

    Dim iResponse As Integer

    Dim sImageName As String
    Dim sImagePath As String
End Class
