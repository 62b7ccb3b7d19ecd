' Lets the user pick a style from a tree filtered by body type, then opens either the grade tags
' screen or the change tags screen on that style's pattern, maximized inside frmMain.
' giTagFrameFlag is set by the caller before this form loads, and it decides the title, the flag
' passed to LoadStylesTree and which screen follows. Load fills the filters and the tree while
' bIsLoading is True, so the body type combo's change event does not build the tree a second time.
' Choosing a style, by Next or by double-click, sets udtStyle.StyleNum and udtGlobal.BodyType
' before LoadPatternRecord runs.
Imports DevExpress.XtraEditors

''' <summary>
''' Chooses the style whose pattern gets grade tags (frmTags) or whose tags are changed
''' (frmChangeTags, when giTagFrameFlag is 1).
''' </summary>
Public Class frmTagsSetup
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents tvStyles As System.Windows.Forms.TreeView
    Friend WithEvents cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboShowGarment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboShowSeason As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnNext As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' True only while Load runs, so selection changes made by filling the body type combo do not
    ''' rebuild the tree.
    ''' </summary>
    Private bIsLoading As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tvStyles = New System.Windows.Forms.TreeView()
        Me.cboShowBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboShowGarment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboShowSeason = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnNext = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.cboShowBodyType.Location = New System.Drawing.Point(12, 12)
        Me.cboShowBodyType.Name = "cboShowBodyType"
        Me.cboShowBodyType.Size = New System.Drawing.Size(150, 22)
        Me.cboShowGarment.Location = New System.Drawing.Point(170, 12)
        Me.cboShowGarment.Name = "cboShowGarment"
        Me.cboShowGarment.Size = New System.Drawing.Size(150, 22)
        Me.cboShowSeason.Location = New System.Drawing.Point(328, 12)
        Me.cboShowSeason.Name = "cboShowSeason"
        Me.cboShowSeason.Size = New System.Drawing.Size(150, 22)
        Me.tvStyles.HideSelection = False
        Me.tvStyles.Location = New System.Drawing.Point(12, 44)
        Me.tvStyles.Name = "tvStyles"
        Me.tvStyles.Size = New System.Drawing.Size(466, 380)
        Me.btnNext.Location = New System.Drawing.Point(272, 436)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(100, 36)
        Me.btnNext.Text = "Next"
        Me.btnCancel.Location = New System.Drawing.Point(378, 436)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 36)
        Me.btnCancel.Text = "Cancel"
        Me.ClientSize = New System.Drawing.Size(492, 484)
        Me.Controls.AddRange(New Control() {Me.cboShowBodyType, Me.cboShowGarment, Me.cboShowSeason, Me.tvStyles, Me.btnNext, Me.btnCancel})
        Me.ControlBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        Me.Name = "frmTagsSetup"
        Me.Text = "Grade Tags"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmTagsSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = Me.Name
            If giTagFrameFlag = 1 Then Me.Text = "Change Tags"
            LoadTagsSetupArrays()
            FillBodyTypeCombo(cboShowBodyType)
            ' The garment and season filters only offer "All" here, and only the body type combo
            ' is passed to LoadStylesTree.
            cboShowGarment.Properties.Items.Add("All")
            cboShowGarment.SelectedIndex = 0
            cboShowSeason.Properties.Items.Add("All")
            cboShowSeason.SelectedIndex = 0
            LoadStylesTree(tvStyles, cboShowBodyType, giTagFrameFlag = 1)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Cleared in Finally, so a failed load still lets later body type changes refresh the
            ' tree.
            bIsLoading = False
        End Try
    End Sub

    Private Sub cboShowBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        LoadStylesTree(tvStyles, cboShowBodyType, giTagFrameFlag = 1)
    End Sub

    Private Sub tvStyles_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvStyles.NodeMouseDoubleClick
        ' Selects the node that was double-clicked first, because btnNext_Click reads
        ' SelectedNode.
        tvStyles.SelectedNode = e.Node
        btnNext_Click(sender, EventArgs.Empty)
    End Sub

    ''' <summary>Loads the chosen style's pattern record and opens the tag screen on it.</summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Try
            If tvStyles.SelectedNode Is Nothing Then
                CustomBox("Please select a style.", 1)
                Exit Sub
            End If
            ' Each node's Tag holds the style number and its Name the body type as text. If Name
            ' is not numeric, CInt throws and the Catch reports it.
            udtStyle.StyleNum = CStr(tvStyles.SelectedNode.Tag)
            udtGlobal.BodyType = CInt(tvStyles.SelectedNode.Name)
            LoadPatternRecord()
            Dim frm As Form
            If giTagFrameFlag = 1 Then frm = frmChangeTags Else frm = frmTags
            frm.MdiParent = frmMain
            frm.WindowState = FormWindowState.Maximized
            Me.Close()
            frm.Show()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' ShowForm takes no argument, so gsFormFlag is set to the home screen before it is called.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
