' Holds the form's setup and cleanup plus the working fields it keeps between events; construction
' runs the designer setup first and then the filter setup.
Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
        InitializeComponentFilters()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on explicit disposal and only if the designer
        ' created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#Region "Initialize Variables"

    Dim bIsLoading As Boolean = True

    Dim iResponse As Integer = 0

    Dim iNTType As Integer = -1
    Dim iSymPlaceDirection As Integer = -1

    Dim bScaleProportional As Boolean = True
    Dim iScaleDirection As Integer = 1
    Dim iRefLine As Integer = 0

    ''' <summary>
    ''' Field initialisers run before the constructor body, so TempType captures Obj.Type as it is
    ''' when the form is created.
    ''' </summary>
    Dim TempType As Integer = Obj.Type
    Dim TempColor As Color = Color.Empty
    Dim TempWidth As Integer = -1
    Dim TempStyle As Integer = -1

    Dim iCHWidth As Integer = -1
    Dim iCHStyle As Integer = -1
    Dim iCHLayer As Integer = -1

#End Region

End Class
