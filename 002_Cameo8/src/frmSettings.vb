' Holds the DevExpress and WinForms control references behind a settings form, covering a table
' body font choice, an all-to-black option, a seasons list and logo and watermark images, plus
' private state fields shared across the class.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports Microsoft.Win32
Imports MsgBox8

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these fields are declared WithEvents, any handler in the class that names one with a
    ''' Handles clause is attached whenever the field is assigned a control.
    ''' </summary>
    Friend WithEvents cboTableBodyFont As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkAllToBlack As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl14 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstSeasons As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnClearWatermark As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnWatermark As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picWatermark As System.Windows.Forms.PictureBox
    Friend WithEvents btnClearLogo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLogo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These private fields are visible to every part of the partial class but not outside it.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    Private sProductReturn As String
    Private sBackUpPath As String
    Private bUnitsChanged As Boolean
    Private bIsLoading As Boolean
    Private sLogoFile As String
    Private sWatermarkFile As String
End Class
