' Shows a pattern in CAD1 for printing and runs the print transforms on it. Load makes CAD1 the
' active CAD, loads sPrintFile when it exists and fits it to the view. Load runs again after Open
' picks a file. Print adds layout blocks, saves the drawing to a temporary file and prints from
' that file, while Reprint hands a chosen file to RePrintStyle. Both are refused unless retail
' mode and the MTF module are on.
Imports DevExpress.XtraBars

''' <summary>
''' Made to Fit's print screen: a pattern (altered or base) in CAD1, turned for the printer with the
''' print transforms of modPrintTools (flip, rotate symbols, layout blocks), printed, or a saved
''' print reprinted from Contents\Reprints\MTF. Printing is refused in evaluation mode.
''' </summary>
Public Class frmPrint
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents lblCmd As System.Windows.Forms.Label
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barTools As DevExpress.XtraBars.Bar
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReprint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem

    ''' <summary>The pattern shown (set before Show, or chosen with Open).</summary>
    Friend sPrintFile As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.lblCmd = New System.Windows.Forms.Label()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager()
        Me.barTools = New DevExpress.XtraBars.Bar()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipH = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipV = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRotate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReprint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.SuspendLayout()
        Dim Items() As DevExpress.XtraBars.BarButtonItem = {btnOpen, btnFlipH, btnFlipV, btnRotate, btnPrint, btnReprint, btnDone}
        Dim Captions() As String = {"Open", "Flip Horizontal", "Flip Vertical", "Rotate Symbols", "Print", "Reprint", "Done"}
        Dim Names() As String = {"btnOpen", "btnFlipH", "btnFlipV", "btnRotate", "btnPrint", "btnReprint", "btnDone"}
        Me.BarManager1.Form = Me
        Me.BarManager1.Bars.Add(Me.barTools)
        Me.barTools.BarName = "Print"
        Me.barTools.Text = "Print"
        For i As Integer = 0 To Items.Length - 1
            Items(i).Caption = Captions(i)
            Items(i).Name = Names(i)
            Me.BarManager1.Items.Add(Items(i))
            Me.barTools.LinksPersistInfo.Add(New DevExpress.XtraBars.LinkPersistInfo(Items(i)))
        Next
        Me.lblCmd.Dock = DockStyle.Bottom
        Me.lblCmd.Height = 24
        Me.lblCmd.Name = "lblCmd"
        Me.CAD1.Dock = DockStyle.Fill
        Me.CAD1.Name = "CAD1"
        Me.ClientSize = New System.Drawing.Size(900, 640)
        Me.Controls.Add(Me.CAD1)
        Me.Controls.Add(Me.lblCmd)
        Me.ControlBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        Me.Name = "frmPrint"
        Me.Text = "Print"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gActiveCAD = CAD1
            LoadPrintControlArrays()
            gActiveCAD.ClearDrawing()
            ' An empty or missing file leaves a cleared drawing.
            If sPrintFile <> "" AndAlso System.IO.File.Exists(sPrintFile) Then gActiveCAD.LoadLAS(sPrintFile)
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            lblCmd.Text = System.IO.Path.GetFileName(sPrintFile)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnOpen_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnOpen.ItemClick
        Using dlg As New OpenFileDialog
            GetPatternFilePath()
            dlg.InitialDirectory = gsFilePath
            dlg.Filter = "Patterns (*" & gsFileExt & ")|*" & gsFileExt & "|All files (*.*)|*.*"
            ' Cancel keeps the current file and drawing.
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPrintFile = dlg.FileName
        End Using
        ' Load is run again to reset the active CAD and show the newly chosen file.
        frmPrint_Load(Me, EventArgs.Empty)
    End Sub

    Private Sub btnFlipH_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnFlipH.ItemClick
        FlipHorizontalForPrint()
    End Sub

    Private Sub btnFlipV_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnFlipV.ItemClick
        FlipVerticalForPrint()
    End Sub

    Private Sub btnRotate_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnRotate.ItemClick
        RotateSymbolsForPrint()
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick
        ' Both retail mode and the MTF module are needed; lacking either one refuses printing.
        If Not gbRetailMode Or Not udtModules.MTF Then
            CustomBox("This program is running in evaluation mode.  Printing has been disabled.", 1)
            Exit Sub
        End If
        ' The layout blocks are added to the drawing before it is saved, so the printed file
        ' carries them; each print overwrites the same MTFPrint file in the temp folder.
        CreateLayoutBlocksForPrint()
        Dim sTemp As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "MTFPrint" & gsFileExt)
        gActiveCAD.SaveLAS(sTemp)
        gActiveCAD.PrintFile(sTemp)
    End Sub

    Private Sub btnReprint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnReprint.ItemClick
        If Not gbRetailMode Or Not udtModules.MTF Then
            CustomBox("This program is running in evaluation mode.  Printing has been disabled.", 1)
            Exit Sub
        End If
        Using dlg As New OpenFileDialog
            dlg.InitialDirectory = gsReprintsPath
            ' The dialog has no filter, so any file can be passed to RePrintStyle.
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            RePrintStyle(dlg.FileName)
        End Using
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDone.ItemClick
        ' Dispose rather than Close, so the next use of frmPrint builds a new form, and sPrintFile
        ' starts empty again.
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
