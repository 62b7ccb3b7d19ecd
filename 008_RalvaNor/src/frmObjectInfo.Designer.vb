<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmObjectInfo
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObjectInfo))
        Me.txtObjectInfo = New System.Windows.Forms.RichTextBox()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.chkSY = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.chkSY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtObjectInfo
        '
        Me.txtObjectInfo.Location = New System.Drawing.Point(12, 28)
        Me.txtObjectInfo.Name = "txtObjectInfo"
        Me.txtObjectInfo.Size = New System.Drawing.Size(397, 454)
        Me.txtObjectInfo.TabIndex = 3
        Me.txtObjectInfo.Text = ""
        '
        'cmdClose
        '
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdClose.ImageOptions.Image = CType(resources.GetObject("cmdClose.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdClose.Location = New System.Drawing.Point(137, 512)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(134, 48)
        Me.cmdClose.TabIndex = 112
        Me.cmdClose.Text = "Done"
        '
        'chkSY
        '
        Me.chkSY.Location = New System.Drawing.Point(333, 526)
        Me.chkSY.Name = "chkSY"
        Me.chkSY.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSY.Properties.Appearance.Options.UseFont = True
        Me.chkSY.Properties.Caption = "Symbols"
        Me.chkSY.Size = New System.Drawing.Size(94, 19)
        Me.chkSY.TabIndex = 115
        Me.chkSY.Visible = False
        '
        'frmObjectInfo
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(439, 577)
        Me.Controls.Add(Me.chkSY)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.txtObjectInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.IconOptions.ShowIcon = False
        Me.Name = "frmObjectInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Object Information"
        CType(Me.chkSY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtObjectInfo As RichTextBox
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkSY As DevExpress.XtraEditors.CheckEdit
End Class
