' Declares, in one part of a partial form class built on the DevExpress XtraForm, the controls the
' form holds and a few private state fields. Controls are Friend WithEvents fields, so other code
' in the assembly can reach them and methods can attach to their events through Handles clauses.
' The private fields are visible to every partial part of this class and start at their language
' defaults.
Imports System.Data.Common
Imports System.Windows
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMaterials
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields moves any Handles-bound
    ''' handlers to the new control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents picColor8 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor3 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor6 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor5 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Unlike the other controls here, this field is typed from the CADEngine.NET library rather
    ''' than from WinForms or DevExpress.
    ''' </summary>
    Friend WithEvents CADStripes As CADEngine.NET.CADControl
    Friend WithEvents btnClearColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearPic As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpenPic As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearStripe As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpenStripe As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraScrollableControl8 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imgMaterials As System.Windows.Forms.ImageList
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' A DevExpress BarManager owns bars such as Bar1 and their items, and uses BarDockControl
    ''' areas like the four declared here as the places where bars can dock.
    ''' </summary>
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    ''' <summary>
    ''' A PrintableComponentLink builds a printable document from a component, and a PrintingSystem
    ''' prints or previews that document.
    ''' </summary>
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents txtDateCreated As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' The OpenFileDialog returns the chosen path through its FileName property only after
    ''' ShowDialog returns OK.
    ''' </summary>
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabRecord As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tvMaterials As System.Windows.Forms.TreeView
    Friend WithEvents chkExpand As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' These fields start at the defaults Visual Basic gives them: Nothing for strings, 0 for the
    ''' integer and False for the Booleans.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    ''' <summary>
    ''' Because it starts False, code that reads this flag treats the form as not loading until the
    ''' flag is set to True.
    ''' </summary>
    Private bIsLoading As Boolean

    Private sImagePath As String
    Private sFileName As String
    ''' <summary>
    ''' Because it starts False, this flag reads as not saved until code sets it to True.
    ''' </summary>
    Private bMaterialSaved As Boolean

End Class
