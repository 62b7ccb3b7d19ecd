Partial Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents fraBF As DevExpress.XtraEditors.GroupControl
    Friend WithEvents fraCH As DevExpress.XtraEditors.GroupControl
    Friend WithEvents fraPR As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkPRDefaults As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents fraSF As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit

    'The frames the Line for Line editor shows for Best Fit, Chamfer, Properties and Scale by Factor,
    'and the symbol libraries' body type
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Me.fraBF = New DevExpress.XtraEditors.GroupControl()
        Me.fraCH = New DevExpress.XtraEditors.GroupControl()
        Me.fraPR = New DevExpress.XtraEditors.GroupControl()
        Me.chkPRDefaults = New DevExpress.XtraEditors.CheckEdit()
        Me.fraSF = New DevExpress.XtraEditors.GroupControl()
        Me.cboShowBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SuspendLayout()
        '
        'fraBF
        '
        Me.fraBF.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBF.AppearanceCaption.Options.UseFont = True
        Me.fraBF.Location = New System.Drawing.Point(979, 600)
        Me.fraBF.Name = "fraBF"
        Me.fraBF.Size = New System.Drawing.Size(161, 80)
        Me.fraBF.Text = "Best Fit"
        Me.fraBF.Visible = False
        '
        'fraCH
        '
        Me.fraCH.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCH.AppearanceCaption.Options.UseFont = True
        Me.fraCH.Location = New System.Drawing.Point(979, 690)
        Me.fraCH.Name = "fraCH"
        Me.fraCH.Size = New System.Drawing.Size(161, 80)
        Me.fraCH.Text = "Chamfer Corners"
        Me.fraCH.Visible = False
        '
        'fraPR
        '
        Me.fraPR.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPR.AppearanceCaption.Options.UseFont = True
        Me.fraPR.Controls.Add(Me.chkPRDefaults)
        Me.fraPR.Location = New System.Drawing.Point(979, 780)
        Me.fraPR.Name = "fraPR"
        Me.fraPR.Size = New System.Drawing.Size(200, 80)
        Me.fraPR.Text = "Properties"
        Me.fraPR.Visible = False
        '
        'chkPRDefaults
        '
        Me.chkPRDefaults.Location = New System.Drawing.Point(19, 40)
        Me.chkPRDefaults.Name = "chkPRDefaults"
        Me.chkPRDefaults.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkPRDefaults.Properties.Appearance.Options.UseFont = True
        Me.chkPRDefaults.Properties.Caption = "Set as default"
        Me.chkPRDefaults.Size = New System.Drawing.Size(164, 20)
        '
        'fraSF
        '
        Me.fraSF.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSF.AppearanceCaption.Options.UseFont = True
        Me.fraSF.Location = New System.Drawing.Point(979, 870)
        Me.fraSF.Name = "fraSF"
        Me.fraSF.Size = New System.Drawing.Size(161, 80)
        Me.fraSF.Text = "Scale by Factor"
        Me.fraSF.Visible = False
        '
        'cboShowBodyType: the body type of the symbol libraries (Women, Men, Children)
        '
        Me.cboShowBodyType.Location = New System.Drawing.Point(15, 400)
        Me.cboShowBodyType.Name = "cboShowBodyType"
        Me.cboShowBodyType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboShowBodyType.Properties.Appearance.Options.UseFont = True
        Me.cboShowBodyType.Properties.Items.AddRange(New Object() {"Women", "Men", "Children"})
        Me.cboShowBodyType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowBodyType.Size = New System.Drawing.Size(208, 22)
        Me.XtraScrollableControl42.Controls.Add(Me.cboShowBodyType)
        Me.Controls.Add(Me.fraBF)
        Me.Controls.Add(Me.fraCH)
        Me.Controls.Add(Me.fraPR)
        Me.Controls.Add(Me.fraSF)
        Me.ResumeLayout(False)
    End Sub
End Class
