<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmUpgrade
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblPath = New DevExpress.XtraEditors.LabelControl()
        Me.txtPath = New DevExpress.XtraEditors.TextEdit()
        Me.btnBrowse = New DevExpress.XtraEditors.SimpleButton()
        Me.optCameo7 = New System.Windows.Forms.RadioButton()
        Me.optCameo6 = New System.Windows.Forms.RadioButton()
        Me.ProgressBar1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.btnUpgrade = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblPath
        '
        Me.lblPath.Location = New System.Drawing.Point(20, 20)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(440, 16)
        Me.lblPath.Text = "Folder of the Cameo v6 or v7 installation to upgrade:"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(20, 42)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(360, 22)
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(390, 40)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 26)
        Me.btnBrowse.Text = "Browse..."
        '
        'optCameo7
        '
        Me.optCameo7.Checked = True
        Me.optCameo7.Location = New System.Drawing.Point(20, 78)
        Me.optCameo7.Name = "optCameo7"
        Me.optCameo7.Size = New System.Drawing.Size(160, 22)
        Me.optCameo7.Text = "Cameo v7"
        '
        'optCameo6
        '
        Me.optCameo6.Location = New System.Drawing.Point(200, 78)
        Me.optCameo6.Name = "optCameo6"
        Me.optCameo6.Size = New System.Drawing.Size(160, 22)
        Me.optCameo6.Text = "Cameo v6"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(20, 114)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(460, 22)
        '
        'btnUpgrade
        '
        Me.btnUpgrade.Location = New System.Drawing.Point(290, 152)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(90, 28)
        Me.btnUpgrade.Text = "Upgrade"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(390, 152)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.Text = "Close"
        '
        'frmUpgrade
        '
        Me.ClientSize = New System.Drawing.Size(500, 196)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.optCameo7)
        Me.Controls.Add(Me.optCameo6)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnUpgrade)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpgrade"
        Me.Text = "Upgrade to Cameo v8"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblPath As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnBrowse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optCameo7 As System.Windows.Forms.RadioButton
    Friend WithEvents optCameo6 As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents btnUpgrade As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
