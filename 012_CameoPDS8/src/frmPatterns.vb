' Declares part of a DevExpress XtraForm marked as designer-generated: bar buttons, check items
' and submenus for the form's bars and menus, the four dock controls that bars attach to, in-place
' editor repository items, a tooltip controller, and private flags and strings for form state.
' Every control field is Friend WithEvents, so other code in the same assembly can reach it and
' Handles clauses can bind to its events.
Option Explicit On

Imports CADEngine.NET.CADConstants
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.Utils
Imports DevExpress.XtraBars

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new item to one detaches handlers declared
    ''' with Handles from the old item and attaches them to the new one.
    ''' </summary>
    Friend WithEvents btnComma As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barTouchMode As DevExpress.XtraBars.Bar
    Friend WithEvents btnEnter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSpace As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEscape As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar6 As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' DevExpress bars dock into these four edge controls, one for each side of the form.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' A BarSubItem opens a submenu of its linked items instead of running a command itself.
    ''' </summary>
    Friend WithEvents mnuHelp As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnRefLines As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Unlike the BarButtonItem fields, a BarCheckItem keeps a Checked state that flips on each
    ''' click.
    ''' </summary>
    Friend WithEvents chkPan As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnFillSymbol As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Repository items hold editor settings that in-place editors share, so one item can configure
    ''' several editors.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnDXF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPNG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTransform As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents btnSysMgr As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkTR As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnSuperTips As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Dim at class level declares Private fields. Until code assigns them, the Booleans are False
    ''' (but bCmdLineCleared: the command line starts with no keypad entry, so the first key replaces
    ''' its prompt), the three strings are Nothing, iResponse is 0 and TotalDist is 0.0.
    ''' </summary>
    Dim bIsLoading As Boolean
    Dim bCmdLineCleared As Boolean = True
    Dim bDirectDistanceEntry As Boolean
    Dim bReturnVal As Boolean
    Dim sKey As String
    Dim sMsg As String
    Dim sFileName As String
    Dim iResponse As Int32
    Dim TotalDist As Double
End Class
