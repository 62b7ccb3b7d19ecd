Imports DevExpress.XtraEditors

Imports DevExpress.XtraEditors.TextEdit ' for maskedit
Imports DevExpress.XtraEditors.Controls ' for Spin style

Imports CADEngineCameo.NET.Cameo_Plugin
Imports CADEngineCameo.NET.Cameo_Plugin.Plugin.CavUtil

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDockerOB

    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkTF3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF12 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnTFReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTFApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkTF15 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTF13 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, until assigned. An equality test
    ''' with "" treats Nothing as equal, but calling .Length on Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Private sMsg As String

    Private bReturnVal As Boolean

    'Nametape
    Private sType As String

    'CH
    ''' <summary>
    ''' Typed as System.Drawing.Color, not Integer, and starts as Color.Empty. Moving it to or from
    ''' an integer needs ToArgb or Color.FromArgb. For example, Color.Red.ToArgb() gives
    ''' &amp;HFFFF0000, which is negative as an Integer.
    ''' </summary>
    Private iCHColor As System.Drawing.Color
    ''' <summary>
    ''' Each change flag is a plain Boolean, separate from the Checked state of any check box.
    ''' Setting a check box does not update these flags, and setting a flag does not update a check
    ''' box.
    ''' </summary>
    Private bChangeColor As Boolean
    Private bChangeWidth As Boolean
    Private bChangeStyle As Boolean
    Private bChangeType As Boolean

End Class
