' Holds a docker form's state (loading, change flags, colour channels, width, style and layer
' values) and creates and disposes its designer components.
Imports CADEngineCameo.NET

Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, and only when the designer created
        ' a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are released too.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer


#Region " Variables "
    Dim bIsLoading As Boolean = True
    Dim iResponse As Integer = 0
    Dim iNTType As Integer = -1
    Dim iSymPlaceDirection As Integer = -1
    Dim bReturnVal As Boolean = False
    Dim bScaleProportional As Boolean = True
    Dim iScaleDirection As Integer = 1
    Dim iSlashDirection As Integer = -1

    Dim bPSSetColor As Boolean = False
    Dim EHandle As Long = -1
    Dim iRed As Long = -1
    Dim iGreen As Long = -1
    Dim iBlue As Long = -1
    Dim iRefLine As Integer = 0

    ''' <summary>
    ''' Field initializers run during construction, before InitializeComponent, so Obj.Type is read
    ''' once when the form is created.
    ''' </summary>
    Dim TempType As Integer = Obj.Type
    Dim TempColor As Drawing.Color = System.Drawing.Color.Empty
    Dim TempWidth As Integer = -1
    Dim TempStyle As Integer = -1

    Dim iCHWidth As Integer = -1
    Dim iCHStyle As Integer = -1
    Dim iCHLayer As Integer = -1

    Dim bChangeColor As Boolean = False
    Dim bChangeWidth As Boolean = False
    Dim bChangeStyle As Boolean = False
    Dim bChangeType As Boolean = False


#End Region


End Class
