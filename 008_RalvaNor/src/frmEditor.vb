' Declares the controls and private state of a DevExpress editor form: toolbars docked along the
' form edges, number, key and mode buttons, bar edit items with repository editors, and a tooltip
' controller. The control fields are WithEvents, so handlers can bind to their events by name with
' Handles clauses. The private fields hold zoom limits, a pan start point, a response code and
' flags.
Imports DevExpress.XtraBars

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmEditor
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents sbSpacer3 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' A BarEditItem hosts an editor inside a bar, and the RepositoryItem fields below carry editor
    ''' settings (color picker, combo box, image combo box) that such items can use.
    ''' </summary>
    Friend WithEvents sbColorEdit As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ricboColor As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbcboStyle As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ricboStyle As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbcboWidth As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ricboWidth As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents Bar1 As Bar
    Friend WithEvents Bar3 As Bar
    Friend WithEvents Bar5 As Bar
    Friend WithEvents barNumbers As Bar
    ''' <summary>
    ''' The digit, decimal and comma buttons are separate items, so each raises its own ItemClick
    ''' event.
    ''' </summary>
    Friend WithEvents btn1 As BarButtonItem
    Friend WithEvents btn2 As BarButtonItem
    Friend WithEvents btn3 As BarButtonItem
    Friend WithEvents btn4 As BarButtonItem
    Friend WithEvents btn5 As BarButtonItem
    Friend WithEvents btn6 As BarButtonItem
    Friend WithEvents btn7 As BarButtonItem
    Friend WithEvents btn8 As BarButtonItem
    Friend WithEvents btn9 As BarButtonItem
    Friend WithEvents btn0 As BarButtonItem
    Friend WithEvents btnDec As BarButtonItem
    Friend WithEvents btnComma As BarButtonItem
    Friend WithEvents barTouchMode As Bar
    Friend WithEvents btnEnter As BarButtonItem
    Friend WithEvents btnSpace As BarButtonItem
    Friend WithEvents btnEscape As BarButtonItem
    ''' <summary>
    ''' Unlike a plain button, a BarCheckItem keeps a checked state that flips on each click, so it
    ''' can act as an on/off mode.
    ''' </summary>
    Friend WithEvents btnSelectMulti As BarCheckItem
    Friend WithEvents Bar6 As Bar
    ''' <summary>
    ''' DevExpress bars dock into these four edge areas of the form.
    ''' </summary>
    Friend WithEvents barDockControlTop As BarDockControl
    Friend WithEvents barDockControlBottom As BarDockControl
    Friend WithEvents barDockControlLeft As BarDockControl
    Friend WithEvents barDockControlRight As BarDockControl
    Friend WithEvents mnuHelp As BarSubItem
    Friend WithEvents btnRefLines As BarButtonItem
    Friend WithEvents chkPan As BarCheckItem
    Friend WithEvents btnFillSymbol As BarButtonItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    ''' <summary>
    ''' Tooltip appearance and timing come from this controller for the controls assigned to it.
    ''' </summary>
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController

    Private bReturnVal As Boolean 'True if function is performed succesfully.
    Private iResponse As Integer 'Used for yes/no responses
    Private MinZoom As Point2d 'Minimum limit of zoom tool
    Private MaxZoom As Point2d 'Maximum limit of zoom tool
    Private dpP0 As Point2d 'Starting point for panning
    ''' <summary>
    ''' Visual Basic initialises fields to their defaults, so this flag and bReturnVal start False
    ''' and iResponse starts at 0.
    ''' </summary>
    Private bDirectDistanceEntry As Boolean
End Class
