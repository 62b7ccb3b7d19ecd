' Shows the pattern named in sEditFile in CAD1 and routes the control's commands. Zoom ids go to
' ProcessZoomCommands and every other id goes to ProcessCameoCommands, with the command line
' echoed in lblCmd. Save writes the drawing back over the same file and is refused in evaluation
' mode. Done disposes the form and returns to frmWelcome.
Imports DevExpress.XtraBars

''' <summary>
''' Edits a Made to Fit pattern: the CAD tools of the toolbar run through ProcessCameoCommands,
''' which prompts in lblCmd and opens frmDocker's panels; txtCopyLength holds the copy length.
''' </summary>
Public Class frmEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents lblCmd As System.Windows.Forms.Label
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barTools As DevExpress.XtraBars.Bar
    Friend WithEvents txtCopyLength As DevExpress.XtraBars.BarEditItem
    Friend WithEvents riCopyLength As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem

    ''' <summary>The pattern frmEditSetup chose.</summary>
    Friend sEditFile As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.lblCmd = New System.Windows.Forms.Label()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager()
        Me.barTools = New DevExpress.XtraBars.Bar()
        Me.riCopyLength = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.txtCopyLength = New DevExpress.XtraBars.BarEditItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.SuspendLayout()
        Me.BarManager1.Form = Me
        Me.BarManager1.Bars.Add(Me.barTools)
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSave, Me.txtCopyLength, Me.btnDone})
        Me.barTools.BarName = "Tools"
        Me.barTools.Text = "Tools"
        Me.barTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.txtCopyLength), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDone)})
        Me.btnSave.Caption = "Save"
        Me.btnSave.Name = "btnSave"
        Me.txtCopyLength.Caption = "Copy length"
        Me.txtCopyLength.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        Me.txtCopyLength.Edit = Me.riCopyLength
        Me.txtCopyLength.Name = "txtCopyLength"
        Me.btnDone.Caption = "Done"
        Me.btnDone.Name = "btnDone"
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

        Me.Name = "frmEdit"
        Me.Text = "Edit Pattern"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gActiveCAD = CAD1
            LoadEditControlArrays()
            gActiveCAD.InterceptCommand(True)
            gActiveCAD.ClearDrawing()
            ' An empty or missing sEditFile leaves a cleared drawing, which is still zoomed and
            ' redrawn.
            If sEditFile <> "" AndAlso System.IO.File.Exists(sEditFile) Then gActiveCAD.LoadLAS(sEditFile)
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            sbText(sEditFile)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub sbText(ByVal sFile As String)
        lblCmd.Text = System.IO.Path.GetFileName(sFile)
    End Sub

    Private Sub CAD1_NewCommandLine() Handles CAD1.NewCommandLine
        gsCmdLine = gActiveCAD.GetCommandLine()
        ' An empty command line keeps the label's last text, such as the file name.
        If Not gsCmdLine = String.Empty Then lblCmd.Text = gsCmdLine.ToUpper
    End Sub

    Private Sub CAD1_NewCommand(ByVal id As Integer) Handles CAD1.NewCommand
        Select Case id
            ' These ids go to the zoom handling through glCurrZoomTool; any other id is stored in
            ' glCurrUserTool.
            Case 2270 To 2274, 2277
                glCurrZoomTool = id
                ProcessZoomCommands()
            Case Else
                glCurrUserTool = id
                ProcessCameoCommands()
        End Select
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSave.ItemClick
        ' Saving needs both retail mode and the MTF module; lacking either one refuses it.
        If Not gbRetailMode Or Not udtModules.MTF Then
            CustomBox("This program is running in evaluation mode.  Saving patterns has been disabled.", 1)
            Exit Sub
        End If
        gActiveCAD.SaveLAS(sEditFile)
        CustomBox("The pattern " & System.IO.Path.GetFileName(sEditFile) & " has been saved.", 1)
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDone.ItemClick
        ' Dispose rather than Close, so the next use of frmEdit builds a new form whose Load runs
        ' again.
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
