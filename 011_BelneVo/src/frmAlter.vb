' Declares the fields of a designer-generated DevExpress form: toolbar items, dock controls,
' repository editors, a tooltip controller and two private strings, with Option Strict Off
' allowing late binding and implicit narrowing in the class.
Option Strict Off
Option Explicit On

Imports CADEngine.NET
Imports CADEngine.NET.CADControl
Imports BelneVo.GlobalDeclarations
Imports System.Data.SqlServerCe
Imports MTFGraphicsDLL
Imports CADEngine.NET.CADAssistant
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Math
Imports CADEngine.NET.CADPoint
Imports DevExpress.XtraTab

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAlter
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being Friend WithEvents, each field can be bound to handlers through Handles clauses, and
    ''' assigning a new object moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnCacel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' Repository items hold editor settings that bar items refer to, rather than being visible
    ''' controls themselves.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents cboTextHeight As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ricboTextHeight As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController

    ' ========================================================================================
#Region " Declarations "
    ' ========================================================================================

    Private sMsg As String
    ''' <summary>
    ''' Is Nothing until assigned, so readers must allow for that.
    ''' </summary>
    Private sFileName As String

#End Region    ' Declarations      ================================================[ Ends Here ]

End Class
