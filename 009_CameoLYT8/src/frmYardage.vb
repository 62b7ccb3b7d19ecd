' Part of a DevExpress XtraForm that declares toolbar buttons, a tooltip controller, a panel and
' private loading, message, response, point and tree-node state, with a constructor that calls
' InitializeComponent.
Imports CADEngine
Imports CADEngine.NET
Imports System.ComponentModel
Imports CADEngine.NET.Layer

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmYardage
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These WithEvents fields hold Nothing, with no event handlers attached, until something
    ''' assigns them.
    ''' </summary>
    Friend WithEvents Bar5 As DevExpress.XtraBars.Bar
    Friend WithEvents btnPan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnExplode As DevExpress.XtraBars.BarButtonItem

    Private bIsLoading As Boolean = True
    Private bReturnVal As Boolean = False
    Private sMsg As String = ""
    Private iResponse As Integer = 0

    Private dpP0 As modStructures.Point2d

    Private sPieceName As String = ""
    Private Nodx As TreeNode
    Private RootNode As TreeNode

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
