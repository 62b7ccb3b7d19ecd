' Gathers a style, a base size and client charts, stores them in shared globals and hands over to
' frmAlter. Load fills the filter combos, the style tree, the grade charts as base sizes and the
' client charts. Picking a tree node previews that style's base pattern. Alter checks all three
' choices before writing udtStyle, gsBaseSizeName, gsClientNames, giClientCount, giClientCounter
' and giBatchType. The form closes itself before frmAlter is shown, and Cancel sets gsFormFlag to
' frmWelcome before calling ShowForm.
Imports DevExpress.XtraEditors

''' <summary>
''' Chooses what frmAlter alters: a tagged style (tvStyles, previewed in CAD1), the base size
''' chart it was drafted in (cboBaseSize) and one or more client charts (lstCharts). More than one
''' client makes a batch alteration.
''' </summary>
Public Class frmAlterSetup
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents tvStyles As System.Windows.Forms.TreeView
    Friend WithEvents cboBaseSize As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lstCharts As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboShowGarment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboShowSeason As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblBaseSize As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblClients As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAlter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' True only while Load runs, so the body type combo's change event does not rebuild the tree a
    ''' second time while the combos are being filled.
    ''' </summary>
    Private bIsLoading As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.tvStyles = New System.Windows.Forms.TreeView()
        Me.cboBaseSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lstCharts = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.cboShowBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboShowGarment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboShowSeason = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblBaseSize = New DevExpress.XtraEditors.LabelControl()
        Me.lblClients = New DevExpress.XtraEditors.LabelControl()
        Me.btnAlter = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.cboShowBodyType.Location = New System.Drawing.Point(12, 12)
        Me.cboShowBodyType.Name = "cboShowBodyType"
        Me.cboShowBodyType.Size = New System.Drawing.Size(120, 22)
        Me.cboShowGarment.Location = New System.Drawing.Point(138, 12)
        Me.cboShowGarment.Name = "cboShowGarment"
        Me.cboShowGarment.Size = New System.Drawing.Size(120, 22)
        Me.cboShowSeason.Location = New System.Drawing.Point(264, 12)
        Me.cboShowSeason.Name = "cboShowSeason"
        Me.cboShowSeason.Size = New System.Drawing.Size(120, 22)
        Me.tvStyles.HideSelection = False
        Me.tvStyles.Location = New System.Drawing.Point(12, 44)
        Me.tvStyles.Name = "tvStyles"
        Me.tvStyles.Size = New System.Drawing.Size(200, 400)
        Me.CAD1.Location = New System.Drawing.Point(220, 44)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(400, 400)
        Me.lblBaseSize.Location = New System.Drawing.Point(630, 44)
        Me.lblBaseSize.Name = "lblBaseSize"
        Me.lblBaseSize.Text = "Base size:"
        Me.cboBaseSize.Location = New System.Drawing.Point(630, 64)
        Me.cboBaseSize.Name = "cboBaseSize"
        Me.cboBaseSize.Size = New System.Drawing.Size(200, 22)
        Me.lblClients.Location = New System.Drawing.Point(630, 96)
        Me.lblClients.Name = "lblClients"
        Me.lblClients.Text = "Clients:"
        Me.lstCharts.Location = New System.Drawing.Point(630, 116)
        Me.lstCharts.Name = "lstCharts"
        Me.lstCharts.SelectionMode = SelectionMode.MultiExtended
        Me.lstCharts.Size = New System.Drawing.Size(200, 328)
        Me.btnAlter.Location = New System.Drawing.Point(624, 456)
        Me.btnAlter.Name = "btnAlter"
        Me.btnAlter.Size = New System.Drawing.Size(100, 36)
        Me.btnAlter.Text = "Alter"
        Me.btnCancel.Location = New System.Drawing.Point(730, 456)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 36)
        Me.btnCancel.Text = "Cancel"
        Me.ClientSize = New System.Drawing.Size(844, 504)
        Me.Controls.AddRange(New Control() {Me.cboShowBodyType, Me.cboShowGarment, Me.cboShowSeason, Me.tvStyles, Me.CAD1,
                                            Me.lblBaseSize, Me.cboBaseSize, Me.lblClients, Me.lstCharts, Me.btnAlter, Me.btnCancel})
        Me.ControlBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        Me.Name = "frmAlterSetup"
        Me.Text = "Alter Patterns"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmAlterSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Set first so events raised by filling the combos are ignored; Finally clears it even
            ' when loading fails.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = Me.Name
            LoadAlterSetupArrays()
            FillBodyTypeCombo(cboShowBodyType)
            cboShowGarment.Properties.Items.Add("All")
            cboShowGarment.SelectedIndex = 0
            cboShowSeason.Properties.Items.Add("All")
            cboShowSeason.SelectedIndex = 0
            LoadStylesTree(tvStyles, cboShowBodyType, False)
            cboBaseSize.Properties.Items.Clear()
            ' Base sizes come from the Grade charts, while the client list below comes from the
            ' Client charts.
            cboBaseSize.Properties.Items.AddRange(GetChartNames(MeasureChartType.Grade).ToArray())
            ' the base size chosen under Settings (gsBaseSizeName), else the first
            If cboBaseSize.Properties.Items.Contains(gsBaseSizeName) Then
                cboBaseSize.Text = gsBaseSizeName
            ElseIf cboBaseSize.Properties.Items.Count > 0 Then
                ' With no grade charts the text stays empty, and Alter then refuses to go on.
                cboBaseSize.SelectedIndex = 0
            End If
            lstCharts.Items.Clear()
            For Each sName As String In GetChartNames(MeasureChartType.Client)
                lstCharts.Items.Add(sName)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub cboShowBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        LoadStylesTree(tvStyles, cboShowBodyType, False)
    End Sub

    ''' <summary>Shows the chosen style's base pattern in the preview.</summary>
    Private Sub tvStyles_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvStyles.AfterSelect
        Try
            If e.Node Is Nothing Then Exit Sub
            ' The preview writes the shared udtStyle.StyleNum and PatternType; Alter sets StyleNum
            ' again from the selected node, so the two agree.
            udtStyle.StyleNum = CStr(e.Node.Tag)
            udtGlobal.PatternType = PatternTypeNum.Base
            GetPatternFilePath()
            Dim sFileName As String = gsFilePath & udtStyle.StyleNum & gsFileExt
            gActiveCAD = CAD1
            CAD1.ClearDrawing()
            ' A style with no base pattern file shows an empty drawing.
            If System.IO.File.Exists(sFileName) Then
                CAD1.LoadLAS(sFileName)
                CAD1.ZoomAllTool()
            End If
            CAD1.RedrawTool()
        Catch ex As Exception
            ' Preview errors are reported without a dialog, so clicking through the tree is not
            ' interrupted.
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the style, base size and clients frmAlter works on (gsClientNames, giClientCount,
    ''' giBatchType) and opens it.
    ''' </summary>
    Private Sub btnAlter_Click(sender As Object, e As EventArgs) Handles btnAlter.Click
        Try
            If tvStyles.SelectedNode Is Nothing Then
                CustomBox("Please select a style.", 1)
                Exit Sub
            End If
            If cboBaseSize.Text = "" Then
                CustomBox("Please select the base size.", 1)
                Exit Sub
            End If
            If lstCharts.SelectedItems.Count = 0 Then
                CustomBox("Please select one or more clients.", 1)
                Exit Sub
            End If
            udtStyle.StyleNum = CStr(tvStyles.SelectedNode.Tag)
            ' The node's Name carries the body type number; a non-numeric Name makes CInt throw
            ' into the handler below.
            udtGlobal.BodyType = CInt(tvStyles.SelectedNode.Name)
            LoadPatternRecord()
            gsBaseSizeName = cboBaseSize.Text
            ' Clients beyond the length of gsClientNames are dropped: with 5 selected and room for
            ' 3, only the first 3 are altered.
            giClientCount = Math.Min(lstCharts.SelectedItems.Count, gsClientNames.Length)
            For i As Integer = 0 To giClientCount - 1
                gsClientNames(i) = lstCharts.SelectedItems(i).ToString
            Next
            ' The batch starts at the first client.
            giClientCounter = 0
            ' More than one client makes a batch; a single client makes a single alteration.
            If giClientCount > 1 Then giBatchType = modEnumerations.BatchTypes.BatchAlter Else giBatchType = BatchType.SingleClient
            frmAlter.MdiParent = frmMain
            frmAlter.WindowState = FormWindowState.Maximized
            ' This form closes before frmAlter appears.
            Me.Close()
            frmAlter.Show()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
