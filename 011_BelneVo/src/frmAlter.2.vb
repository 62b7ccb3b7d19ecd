' Part of a DevExpress form class: it sets initial values for the form's flag fields, builds the
' designer controls in the constructor, and releases the component container when the form is
' disposed.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmAlter
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim iResponse As Integer = 0
    Dim bIsLoading As Boolean = True
    Dim bSavePatternFlag As Boolean = False
    Dim bConstPoints As Boolean = False
    Dim bReturnVal As Boolean = False
    Dim iCopyFlag As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form replaces Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose and only when it exists; the base
        ' form's disposal runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
