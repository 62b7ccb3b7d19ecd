' Declares part of a DevExpress form class: a component container and private fields, with no
' logic here.
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPatternSpecSheet
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dim at class level makes each field below private and visible to every part of this partial
    ''' class.
    ''' </summary>
    Dim RootNode As TreeNode
    Dim senderTag As Integer
    Dim menuTag As Integer
    Dim bIsLoading As Boolean
    Dim sMsg As String
    Dim iResponse As Integer
    Dim bSavePatterns As Boolean
    Dim sPieceName As String
    Dim sTrimName As String
    Dim sImagePath As String
    Dim sFileName As String
    Dim sStyleNum As String

End Class
