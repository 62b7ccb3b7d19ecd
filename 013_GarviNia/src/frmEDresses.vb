' Declares part of a DevExpress XtraForm-based form, marked as designer generated, holding a
' component container and four private per-instance fields.
Imports GarviNia.CADGlobals
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports GarviNia.CommonModule
Imports GarviNia.AdjustmentNotesModule
Imports GarviNia.MainModule
Imports DevExpress.XtraBars.Localization


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Until assigned, these fields hold the Visual Basic defaults of False, 0 and Nothing.
    ''' </summary>
    Private bIsLoading As Boolean
    Private iResponse As Integer
    Private sImageName As String
    Private sImagePath As String
End Class
