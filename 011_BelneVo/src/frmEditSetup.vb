' Picks the pattern file frmEdit opens. Load fills the filter combos, the style tree and the
' client charts, and Edit builds the file name from the selected style and at most one client.
' Exactly one selected client opens that client's altered pattern; anything else opens the base
' pattern. The path must exist before sEditFile is handed to frmEdit, which is shown after this
' form closes.
Imports DevExpress.XtraEditors

''' <summary>
''' Chooses a pattern to edit in frmEdit: a style (tvStyles) and, for an altered pattern, the client
''' it was altered for (lstCharts); with no client the base pattern opens.
''' </summary>
Public Class frmEditSetup
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents tvStyles As System.Windows.Forms.TreeView
    Friend WithEvents lstCharts As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboShowGarment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboShowSeason As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Guards the body type change event while Load fills the combos, so the tree is built only
    ''' once.
    ''' </summary>
    Private bIsLoading As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tvStyles = New System.Windows.Forms.TreeView()
        Me.lstCharts = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.cboShowBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboShowGarment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboShowSeason = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnEdit = New DevExpress.XtraEditors.SimpleButton()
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
        Me.tvStyles.Size = New System.Drawing.Size(220, 380)
        Me.lstCharts.Location = New System.Drawing.Point(240, 44)
        Me.lstCharts.Name = "lstCharts"
        Me.lstCharts.Size = New System.Drawing.Size(220, 380)
        Me.btnEdit.Location = New System.Drawing.Point(254, 436)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(100, 36)
        Me.btnEdit.Text = "Edit"
        Me.btnCancel.Location = New System.Drawing.Point(360, 436)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 36)
        Me.btnCancel.Text = "Cancel"
        Me.ClientSize = New System.Drawing.Size(474, 484)
        Me.Controls.AddRange(New Control() {Me.cboShowBodyType, Me.cboShowGarment, Me.cboShowSeason, Me.tvStyles, Me.lstCharts, Me.btnEdit, Me.btnCancel})
        Me.ControlBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        Me.Name = "frmEditSetup"
        Me.Text = "Edit Patterns"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmEditSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Set first and cleared in Finally, even when Load fails.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = Me.Name
            LoadViewSetupArrays()
            FillBodyTypeCombo(cboShowBodyType)
            cboShowGarment.Properties.Items.Add("All")
            cboShowGarment.SelectedIndex = 0
            cboShowSeason.Properties.Items.Add("All")
            cboShowSeason.SelectedIndex = 0
            LoadStylesTree(tvStyles, cboShowBodyType, False)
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

    ''' <summary>Opens StyleNum_Client (or the base StyleNum pattern) in frmEdit.</summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            If tvStyles.SelectedNode Is Nothing Then
                CustomBox("Please select a style.", 1)
                Exit Sub
            End If
            udtStyle.StyleNum = CStr(tvStyles.SelectedNode.Tag)
            ' The node's Name carries the body type number.
            udtGlobal.BodyType = CInt(tvStyles.SelectedNode.Name)
            LoadPatternRecord()
            ' Only exactly one selected client counts as altered; none or several fall back to the
            ' base pattern.
            If lstCharts.SelectedItems.Count = 1 Then udtGlobal.PatternType = modEnumerations.PatternTypes.Altered Else udtGlobal.PatternType = modEnumerations.PatternTypes.Base
            GetPatternFilePath()
            Dim sFile As String = gsFilePath & udtStyle.StyleNum
            ' For style 1234 and client ClientA the name is gsFilePath & "1234_ClientA" &
            ' gsFileExt; without a client it is gsFilePath & "1234" & gsFileExt.
            If lstCharts.SelectedItems.Count = 1 Then sFile &= "_" & lstCharts.SelectedItems(0).ToString
            sFile &= gsFileExt
            ' A missing file stops here with a message, so frmEdit never opens on a path that does
            ' not exist.
            If Not System.IO.File.Exists(sFile) Then
                CustomBox("The pattern " & sFile & " does not exist.", 1)
                Exit Sub
            End If
            ' Set before Show so that frmEdit's Load finds the file.
            frmEdit.sEditFile = sFile
            frmEdit.MdiParent = frmMain
            frmEdit.WindowState = FormWindowState.Maximized
            Me.Close()
            frmEdit.Show()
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
