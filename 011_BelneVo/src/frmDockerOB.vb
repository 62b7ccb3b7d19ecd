' Declares the controls of a docking DevExpress form as Friend WithEvents fields of a
' designer-managed partial class, grouped under five GroupControl panels that each carry a
' scrollable area, buttons and inputs, plus four form-level string and color fields.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports FocusedTextBox
Imports CADEngineCameo.NET

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, reassigning any of these control fields moves handlers declared with
    ''' Handles clauses from the old instance to the new one, so the designer's initialization must
    ''' assign them before events are expected.
    ''' </summary>
    Friend WithEvents lstSymbolFiles As ListBox
    ''' <summary>
    ''' Each GroupControl frame pairs with the XtraScrollableControl declared after it, which lets
    ''' the frame's contents scroll when the docked panel is smaller than its layout.
    ''' </summary>
    Friend WithEvents fraSizeMgr As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl12 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdSizeSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstSizes As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents cmdSizeHide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSizeShow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraNameGroup As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl21 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label34 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents cboSizes As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboSizeRange As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdNameGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label43 As Label
    Friend WithEvents txtPatternName As FocusedTextBox.FocusedTextBox
    Friend WithEvents fraSymSelect As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl42 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdSymSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As Label
    Friend WithEvents txtSymSelect As FocusedTextBox.FocusedTextBox
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraRL As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdRLApply As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Six CheckEdit options, numbered 0 to 5, sit before a single apply button, so their state is
    ''' read together rather than acted on one by one.
    ''' </summary>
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
    ''' <summary>
    ''' CheckButtons keep a pressed or released state of their own, unlike the SimpleButton apply
    ''' command beside them.
    ''' </summary>
    Friend WithEvents cmdSE3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE0 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' Form-level fields keep their values between event handlers for as long as this form instance
    ''' lives.
    ''' </summary>
    Dim sMsg As String
    ''' <summary>
    ''' Color is a structure, so this starts as Color.Empty rather than Nothing until assigned.
    ''' </summary>
    Dim iPSColor As Color

    Dim sType As String
    Dim iCHColor As Color

End Class
