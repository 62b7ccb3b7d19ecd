' Declares the fields of one part of the partial frmStyles form, an XtraForm. The fields cover the
' toolbar buttons, a pattern tree view, picture and color buttons, a rich-text editor, printing
' components and image lists, along with a few private values such as a file name, an image path,
' a saved flag and two tree nodes. Fields declared Friend WithEvents can have their events bound
' by Handles clauses in any part of the class; the plain Private fields cannot.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports FocusedTextBox
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmStyles
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tvPatterns As System.Windows.Forms.TreeView
    Friend WithEvents chkShowDetails As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtColors As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboGarmentType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents btnClearPic1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpenPic1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearPic2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpenPic2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imgStyles As System.Windows.Forms.ImageList
    Friend WithEvents imgPatterns As System.Windows.Forms.ImageList
    Friend WithEvents lblMilestone10 As Label
    ''' <summary>
    ''' Because this is Private and not WithEvents, no Handles clause can subscribe to this check
    ''' box's events, and it stays Nothing until some code assigns it.
    ''' </summary>
    Private srcChkEdit As DevExpress.XtraEditors.CheckEdit
    Private sMsg As String
    Private iResponse As Integer
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    ''' <summary>
    ''' A BarManager shows its bars through BarDockControls, and four of them are declared below for
    ''' this manager's Bar1.
    ''' </summary>
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents btnOverview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents btnClearColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearSchedule As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CD1 As OpenFileDialog
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl13 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage

    ''' <summary>
    ''' In VB.NET one As clause applies to every name before it, so sFileName and sImagePath are
    ''' both String, and each starts as Nothing.
    ''' </summary>
    Private sFileName, sImagePath As String
    ''' <summary>
    ''' Like any Boolean field, this starts as False until code sets it.
    ''' </summary>
    Private bStyleSaved As Boolean
    ''' <summary>
    ''' Both names take the TreeNode type from the shared As clause, which is the node type
    ''' tvPatterns holds, and both start as Nothing.
    ''' </summary>
    Private Nodx, RootNode As TreeNode
    Private sBodySide As String
End Class
