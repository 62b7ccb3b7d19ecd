' Holds the form's working state, builds its controls on construction and frees designer
' components on disposal.
Imports DevExpress.XtraEditors

Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private bIsLoading As Boolean = True
    Private sMsg As String = ""
    Private iResponse As Integer = 0
    Private bChartSaved As Boolean = False
    Private sImagePath As String = ""
    Private sFileName As String = ""
    Private senderTag As Integer = -1
    Private menuTag As Integer = -1
    ''' <summary>
    ''' Fixed per instance from gsSystemPath when the form is constructed; the trailing backslash
    ''' lets file names be appended directly.
    ''' </summary>
    Private ReadOnly sPhotoPath As String = gsSystemPath & "\Charts\Photos\"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped during finalization, or when the designer created no container.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
