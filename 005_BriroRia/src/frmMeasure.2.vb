Imports System.IO
Imports System.Math
Imports DevExpress.XtraEditors

Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Class-Wide Variables"
#Region "Miscellaneous Variables"
  Private bIsLoading As Boolean = True

  'Dialog messages
  Dim sMsg As String = ""

  Dim iResponse As Integer = 0

#End Region 'Miscellaneous Variables

#Region "Chart File Variables"
  Dim bChartSaved As Boolean = False

  Dim sReportPath As String = ""
  Dim sImagePath As String = ""
  Dim sFileName As String = ""
#End Region 'Chart File Variables

#Region "Saved Chart Variables"
  Dim senderTag As Integer = -1

  Dim menuTag As Integer = -1

#End Region 'Saved Chart Variables

#End Region 'Class-Wide Variables

#Region "Path Variables"
  ''' <summary>
  ''' Set once as the form is created, before InitializeComponent runs, so later changes to
  ''' gsSystemPath are not seen. The trailing backslash lets a file name be appended directly.
  ''' </summary>
  ReadOnly sPhotoPath As String = modLIBGlobals.gsSystemPath & "\Charts\Photos\"
#End Region 'Path Variables

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing until the designer creates it, so this check avoids a null
        ' reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
