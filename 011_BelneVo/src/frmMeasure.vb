' Declares the toolbar buttons, selection boxes, text editors, rich-text summary, print link and
' cut/copy/paste context menu of a DevExpress form as WithEvents fields, so event handlers written
' with Handles clauses can attach to them.
Imports CADEngineCameoNET
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports System.Data.SqlServerCe
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports DevExpress.XtraPrinting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each BarButtonItem raises ItemClick when pressed, and being WithEvents lets a handler bind
    ''' to it by name.
    ''' </summary>
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btrnReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Bars dock along the form edges inside these BarDockControl areas.
    ''' </summary>
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    ''' <summary>
    ''' The link prints or exports whatever IPrintable component is assigned to its Component
    ''' property.
    ''' </summary>
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents lblAge As Label
    Friend WithEvents cmbAge As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtDate As FocusedTextBox.FocusedTextBox
    Friend WithEvents CD1 As OpenFileDialog
    Friend WithEvents Label16 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents cmbChartType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBodyType As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Its Checked property keeps an on/off state between clicks, unlike the plain buttons above.
    ''' </summary>
    Friend WithEvents chkActive As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' The four menu items below show up only when this strip is opened.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem

End Class
