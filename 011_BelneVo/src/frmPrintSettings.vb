''' <summary>The base size the measurement summaries and alterations start from (gsBaseSizeName).</summary>
Public Class frmPrintSettings
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The combo lists the grade charts' names, and its text becomes gsBaseSizeName when OK is
    ''' pressed.
    ''' </summary>
    Friend WithEvents lblBaseSize As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboBaseSize As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblBaseSize = New DevExpress.XtraEditors.LabelControl()
        Me.cboBaseSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.lblBaseSize.Location = New System.Drawing.Point(12, 14)
        Me.lblBaseSize.Name = "lblBaseSize"
        Me.lblBaseSize.Text = "Base size:"
        Me.cboBaseSize.Location = New System.Drawing.Point(90, 12)
        Me.cboBaseSize.Name = "cboBaseSize"
        Me.cboBaseSize.Size = New System.Drawing.Size(200, 22)
        Me.btnOK.Location = New System.Drawing.Point(190, 50)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 32)
        Me.btnOK.Text = "OK"
        Me.ClientSize = New System.Drawing.Size(304, 94)
        Me.Controls.AddRange(New Control() {Me.lblBaseSize, Me.cboBaseSize, Me.btnOK})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "frmPrintSettings"
        Me.Text = "Settings"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmPrintSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadPrintSettingsArrays()
        cboBaseSize.Properties.Items.Clear()
        cboBaseSize.Properties.Items.AddRange(GetChartNames(MeasureChartType.Grade).ToArray())
        cboBaseSize.Text = gsBaseSizeName
    End Sub

    ''' <summary>
    ''' Whatever text the combo holds is saved. Hide ends the modal dialog without closing the form,
    ''' so the same instance is shown again next time.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        gsBaseSizeName = cboBaseSize.Text
        Me.Hide()
    End Sub

End Class
