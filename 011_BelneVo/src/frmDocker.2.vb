Option Explicit On
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports BelneVo.modGlobalSettings
Imports BelneVo.modStructures
Imports BelneVo.modSaveLoadStructures

Partial Public Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim bIsLoading As Boolean = True
    Dim iResponse As Integer = 0
    Dim iBodySide As Integer = -1
    Dim bCopy As Boolean = False
    Dim iNumCopies As Integer = 1
    Dim iRotateDirection As Integer = -1
    Dim bScaleProportional As Boolean = True
    Dim iScaleDirection As Integer = 1
    Dim iSlashDirection As Integer = -1
    Dim iFoldDirection As Integer = -1
    Dim lNumLineTypes As Integer = 0
    Dim iLocatePointType As Integer = 0
    Dim bReturnVal As Boolean = False
    Dim bMitreSeam As Boolean = False
    Dim bSLSetColor As Boolean = False  'SetCurrentLayer Color Change Flag
    Dim EHandle As Long = -1
    Dim iRed As Long = -1   'Color red element of the color to use for this command
    Dim iGreen As Long = -1   'Color green element of the color to use for this command
    Dim iBlue As Long = -1   'Color blue element of the color to use for this command
    Dim iOFWidth As Integer = -1   'Width of the offset text we will place on screen when executing offset
    Dim iOFStyle As Integer = -1   'Style of the offset text we will place on screen when executing offset
    Dim iOFLayer As Integer = -1   'Layer of the offset text we will place on screen when executing offset
    Dim bChangeColor As Boolean = False
    Dim bChangeWidth As Boolean = False
    Dim bChangeStyle As Boolean = False
    Dim bChangeType As Boolean = False

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it must run before any code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds no components, so it is checked first.
        ' Managed parts are released only when disposing is True, not when called from a
        ' finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own handle and controls are still
        ' released when disposing is False.
        MyBase.Dispose(disposing)
    End Sub
End Class
