' Declares, as Friend WithEvents fields of a partial DevExpress XtraForm, the controls of a
' data-entry window. These include check boxes paired with text boxes and labels inside group
' panels, three save buttons, a bar manager with toolbar buttons and an active toggle, a rich-text
' summary with printing components, combo boxes, a notes box and a cut/copy/paste context menu.
' Because each field is WithEvents, handlers in the class's other partial parts can attach with
' Handles clauses, and assigning a new control to a field moves those handlers to it.
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ListView
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraRichEdit
Imports PLUSManaged
Imports System.Data.SqlServerCe

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Check, text and label fields come in sets that share a suffix, such as BustRadius or
    ''' BustCurve, but that pairing is by name only and nothing in these declarations ties a check
    ''' box to its text box.
    ''' </summary>
    Friend WithEvents chkBustRadius As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtBustRadius As FocusedTextBox.FocusedTextBox
    Friend WithEvents chkBustCurve As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtBustPt As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtBustCurve As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblBustPt As Label
    Friend WithEvents lblBustRadius As Label
    Friend WithEvents lblBustCurve As Label
    Friend WithEvents chkBustMound As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtBustMound As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblBustMound As Label
    Friend WithEvents txtBustDepth As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblBustDepth As Label
    Friend WithEvents chkBraBustPt As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtBraBustPt As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblBraBustPt As Label
    Friend WithEvents chkBraBustCir As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtBraBustCir As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblBraBustCir As Label
    ''' <summary>
    ''' The three save buttons are separate fields, so each can have its own Handles clause, or one
    ''' handler can list all three.
    ''' </summary>
    Friend WithEvents btnSave3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' fraBustFit and fraBraFit are group controls held in their own fields, so code can reach a
    ''' whole group of inputs through a single reference.
    ''' </summary>
    Friend WithEvents fraBustFit As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents fraBraFit As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents txtShWrist As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents txtChartName As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblChartName As Label
    Friend WithEvents txtBSlope As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkSeated As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' barTools is the BarManager that owns Bar1 and the BarButtonItem fields below it, and the
    ''' four BarDockControl fields are the docking areas a BarManager places its bars into.
    ''' </summary>
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEditor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    ''' <summary>
    ''' PrintableComponentLink1 is the printing-library link type that wraps a printable component
    ''' for output through a PrintingSystem such as PrintingSystem1.
    ''' </summary>
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents lblAge As Label
    Friend WithEvents cmbAge As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtDate As FocusedTextBox.FocusedTextBox
    Friend WithEvents CD1 As OpenFileDialog
    Friend WithEvents Label16 As Label
    Friend WithEvents cmbChartType As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' chkActive is a BarCheckItem, so it sits on the toolbar and keeps a checked state, unlike the
    ''' plain BarButtonItem fields above it.
    ''' </summary>
    Friend WithEvents chkActive As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' ContextMenuStrip1 is the standard Windows Forms menu that holds the four ToolStripMenuItem
    ''' fields declared after it.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' cmbBodyType, cmbAge and cmbChartType are ComboBoxEdit editors, whose chosen value is read
    ''' through EditValue or Text.
    ''' </summary>
    Friend WithEvents cmbBodyType As DevExpress.XtraEditors.ComboBoxEdit

End Class
