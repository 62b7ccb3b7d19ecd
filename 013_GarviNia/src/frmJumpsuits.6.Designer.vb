Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        CType(Me.cmbSleeveLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSleeveLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleeveLength.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveLength.TabIndex = 22
        Me.grpSlvPlacket.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvPlacket.Appearance.Options.UseBackColor = True
        Me.grpSlvPlacket.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvPlacket.AppearanceCaption.Options.UseFont = True
        Me.grpSlvPlacket.Controls.Add(Me.XtraScrollableControl23)
        Me.grpSlvPlacket.Location = New System.Drawing.Point(347, 222)
        Me.grpSlvPlacket.Name = "grpSlvPlacket"
        Me.grpSlvPlacket.Size = New System.Drawing.Size(129, 157)
        Me.grpSlvPlacket.TabIndex = 23
        Me.grpSlvPlacket.Text = "Plackets"
        Me.XtraScrollableControl23.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl23.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket3)
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket2)
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket1)
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket0)
        Me.XtraScrollableControl23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl23.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl23.Name = "XtraScrollableControl23"
        Me.XtraScrollableControl23.Size = New System.Drawing.Size(125, 132)
        Me.XtraScrollableControl23.TabIndex = 0
        '
        'optPlacket3
        '
        Me.optPlacket3.Enabled = False
        Me.optPlacket3.Location = New System.Drawing.Point(11, 92)
        Me.optPlacket3.Name = "optPlacket3"
        Me.optPlacket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket3.Properties.Appearance.Options.UseFont = True
        Me.optPlacket3.Properties.Caption = "Facing"
        Me.optPlacket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket3.Properties.RadioGroupIndex = 1
        Me.optPlacket3.Size = New System.Drawing.Size(100, 20)
        Me.optPlacket3.TabIndex = 3
        Me.optPlacket3.TabStop = False
        Me.optPlacket3.Tag = "3"
        '
        'optPlacket2
        '
        Me.optPlacket2.Enabled = False
        Me.optPlacket2.Location = New System.Drawing.Point(10, 63)
        Me.optPlacket2.Name = "optPlacket2"
        Me.optPlacket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket2.Properties.Appearance.Options.UseFont = True
        Me.optPlacket2.Properties.Caption = "Bias Bound"
        Me.optPlacket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket2.Properties.RadioGroupIndex = 1
        Me.optPlacket2.Size = New System.Drawing.Size(101, 20)
        Me.optPlacket2.TabIndex = 2
        Me.optPlacket2.TabStop = False
        Me.optPlacket2.Tag = "2"
        '
        'optPlacket1
        '
        Me.optPlacket1.Enabled = False
        Me.optPlacket1.Location = New System.Drawing.Point(11, 34)
        Me.optPlacket1.Name = "optPlacket1"
        Me.optPlacket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket1.Properties.Appearance.Options.UseFont = True
        Me.optPlacket1.Properties.Caption = "Tailored"
        Me.optPlacket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket1.Properties.RadioGroupIndex = 1
        Me.optPlacket1.Size = New System.Drawing.Size(101, 20)
        Me.optPlacket1.TabIndex = 1
        Me.optPlacket1.TabStop = False
        Me.optPlacket1.Tag = "1"
        '
        'optPlacket0
        '
        Me.optPlacket0.EditValue = True
        Me.optPlacket0.Location = New System.Drawing.Point(10, 7)
        Me.optPlacket0.Name = "optPlacket0"
        Me.optPlacket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket0.Properties.Appearance.Options.UseFont = True
        Me.optPlacket0.Properties.Caption = "No Placket"
        Me.optPlacket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket0.Properties.RadioGroupIndex = 1
        Me.optPlacket0.Size = New System.Drawing.Size(101, 20)
        Me.optPlacket0.TabIndex = 0
        Me.optPlacket0.Tag = "0"
        '
        'grpSlvGodet
        '
        Me.grpSlvGodet.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvGodet.Appearance.Options.UseBackColor = True
        Me.grpSlvGodet.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvGodet.AppearanceCaption.Options.UseFont = True
        Me.grpSlvGodet.Controls.Add(Me.XtraScrollableControl21)
        Me.grpSlvGodet.Location = New System.Drawing.Point(347, 395)
        Me.grpSlvGodet.Name = "grpSlvGodet"
        Me.grpSlvGodet.Size = New System.Drawing.Size(129, 118)
        Me.grpSlvGodet.TabIndex = 22
        Me.grpSlvGodet.Text = "Godet Style"
        '
        'XtraScrollableControl21
        '
        Me.XtraScrollableControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl21.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl21.Controls.Add(Me.optSleeveGodet3)
        Me.XtraScrollableControl21.Controls.Add(Me.optSleeveGodet2)
        Me.XtraScrollableControl21.Controls.Add(Me.optSleeveGodet1)
        Me.XtraScrollableControl21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl21.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl21.Name = "XtraScrollableControl21"
        Me.XtraScrollableControl21.Size = New System.Drawing.Size(125, 93)
        Me.XtraScrollableControl21.TabIndex = 0
        '
        'optSleeveGodet3
        '
        Me.optSleeveGodet3.Enabled = False
        Me.optSleeveGodet3.Location = New System.Drawing.Point(10, 57)
        Me.optSleeveGodet3.Name = "optSleeveGodet3"
        Me.optSleeveGodet3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveGodet3.Properties.Appearance.Options.UseFont = True
        Me.optSleeveGodet3.Properties.Caption = "Circle"
        Me.optSleeveGodet3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveGodet3.Properties.RadioGroupIndex = 1
        Me.optSleeveGodet3.Size = New System.Drawing.Size(101, 20)
        Me.optSleeveGodet3.TabIndex = 2
        Me.optSleeveGodet3.TabStop = False
        Me.optSleeveGodet3.Tag = "3"
        '
        'optSleeveGodet2
        '
        Me.optSleeveGodet2.Enabled = False
        Me.optSleeveGodet2.Location = New System.Drawing.Point(10, 32)
        Me.optSleeveGodet2.Name = "optSleeveGodet2"
        Me.optSleeveGodet2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveGodet2.Properties.Appearance.Options.UseFont = True
        Me.optSleeveGodet2.Properties.Caption = "Semi-Circle"
        Me.optSleeveGodet2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveGodet2.Properties.RadioGroupIndex = 1
        Me.optSleeveGodet2.Size = New System.Drawing.Size(101, 20)
        Me.optSleeveGodet2.TabIndex = 1
        Me.optSleeveGodet2.TabStop = False
        Me.optSleeveGodet2.Tag = "2"
        '
        'optSleeveGodet1
        '
        Me.optSleeveGodet1.EditValue = True
        Me.optSleeveGodet1.Enabled = False
        Me.optSleeveGodet1.Location = New System.Drawing.Point(10, 7)
        Me.optSleeveGodet1.Name = "optSleeveGodet1"
        Me.optSleeveGodet1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveGodet1.Properties.Appearance.Options.UseFont = True
        Me.optSleeveGodet1.Properties.Caption = "Triangle"
        Me.optSleeveGodet1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveGodet1.Properties.RadioGroupIndex = 1
        Me.optSleeveGodet1.Size = New System.Drawing.Size(101, 20)
        Me.optSleeveGodet1.TabIndex = 0
        Me.optSleeveGodet1.Tag = "1"
        '
        'grpSlvLength
        '
        Me.grpSlvLength.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvLength.Appearance.Options.UseBackColor = True
        Me.grpSlvLength.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvLength.AppearanceCaption.Options.UseFont = True
        Me.grpSlvLength.Controls.Add(Me.XtraScrollableControl19)
        Me.grpSlvLength.Location = New System.Drawing.Point(345, 6)
        Me.grpSlvLength.Name = "grpSlvLength"
        Me.grpSlvLength.Size = New System.Drawing.Size(131, 195)
        Me.grpSlvLength.TabIndex = 20
        Me.grpSlvLength.Text = "Length"
        '
        'XtraScrollableControl19
        '
        Me.XtraScrollableControl19.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl19.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl19.Controls.Add(Me.chkDetachable)
        Me.XtraScrollableControl19.Controls.Add(Me.LabelControl36)
        Me.XtraScrollableControl19.Controls.Add(Me.optSlvLength4)
        Me.XtraScrollableControl19.Controls.Add(Me.optSlvLength3)
        Me.XtraScrollableControl19.Controls.Add(Me.optSlvLength2)
        Me.XtraScrollableControl19.Controls.Add(Me.optSlvLength1)
        Me.XtraScrollableControl19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl19.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl19.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl19.Name = "XtraScrollableControl19"
        Me.XtraScrollableControl19.Size = New System.Drawing.Size(127, 170)
        Me.XtraScrollableControl19.TabIndex = 0
        '
        'chkDetachable
        '
        Me.chkDetachable.Enabled = False
        Me.chkDetachable.Location = New System.Drawing.Point(6, 136)
        Me.chkDetachable.Name = "chkDetachable"
        Me.chkDetachable.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDetachable.Properties.Appearance.Options.UseFont = True
        Me.chkDetachable.Properties.Caption = "Convertible"
        Me.chkDetachable.Size = New System.Drawing.Size(107, 20)
        Me.chkDetachable.TabIndex = 24
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseBackColor = True
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl36.Location = New System.Drawing.Point(12, 123)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(87, 2)
        Me.LabelControl36.TabIndex = 22
        '
        'optSlvLength4
        '
        Me.optSlvLength4.EditValue = True
        Me.optSlvLength4.Enabled = False
        Me.optSlvLength4.Location = New System.Drawing.Point(7, 90)
        Me.optSlvLength4.Name = "optSlvLength4"
        Me.optSlvLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength4.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength4.Properties.Caption = "Wrist"
        Me.optSlvLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength4.Properties.RadioGroupIndex = 1
        Me.optSlvLength4.Size = New System.Drawing.Size(90, 20)
        Me.optSlvLength4.TabIndex = 6
        Me.optSlvLength4.Tag = "4"
        '
        'optSlvLength3
        '
        Me.optSlvLength3.Enabled = False
        Me.optSlvLength3.Location = New System.Drawing.Point(7, 62)
        Me.optSlvLength3.Name = "optSlvLength3"
        Me.optSlvLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength3.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength3.Properties.Caption = "Three Qtr"
        Me.optSlvLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength3.Properties.RadioGroupIndex = 1
        Me.optSlvLength3.Size = New System.Drawing.Size(90, 20)
        Me.optSlvLength3.TabIndex = 2
        Me.optSlvLength3.TabStop = False
        Me.optSlvLength3.Tag = "3"
        '
        'optSlvLength2
        '
        Me.optSlvLength2.Enabled = False
        Me.optSlvLength2.Location = New System.Drawing.Point(7, 34)
        Me.optSlvLength2.Name = "optSlvLength2"
        Me.optSlvLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength2.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength2.Properties.Caption = "Elbow"
        Me.optSlvLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength2.Properties.RadioGroupIndex = 1
        Me.optSlvLength2.Size = New System.Drawing.Size(90, 20)
        Me.optSlvLength2.TabIndex = 1
        Me.optSlvLength2.TabStop = False
        Me.optSlvLength2.Tag = "2"
        '
        'optSlvLength1
        '
        Me.optSlvLength1.Enabled = False
        Me.optSlvLength1.Location = New System.Drawing.Point(7, 6)
        Me.optSlvLength1.Name = "optSlvLength1"
        Me.optSlvLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength1.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength1.Properties.Caption = "Short"
        Me.optSlvLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength1.Properties.RadioGroupIndex = 1
        Me.optSlvLength1.Size = New System.Drawing.Size(90, 20)
        Me.optSlvLength1.TabIndex = 0
        Me.optSlvLength1.TabStop = False
        Me.optSlvLength1.Tag = "1"
        '
        'grpSlvHemShape
        '
        Me.grpSlvHemShape.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvHemShape.Appearance.Options.UseBackColor = True
        Me.grpSlvHemShape.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvHemShape.AppearanceCaption.Options.UseFont = True
        Me.grpSlvHemShape.Controls.Add(Me.XtraScrollableControl18)
        Me.grpSlvHemShape.Location = New System.Drawing.Point(201, 266)
        Me.grpSlvHemShape.Name = "grpSlvHemShape"
        Me.grpSlvHemShape.Size = New System.Drawing.Size(128, 244)
        Me.grpSlvHemShape.TabIndex = 19
        Me.grpSlvHemShape.Text = "Hemline"
        '
        'XtraScrollableControl18
        '
        Me.XtraScrollableControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl18.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape7)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape8)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape6)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape5)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape4)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape3)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape2)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape1)
        Me.XtraScrollableControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl18.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl18.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl18.Name = "XtraScrollableControl18"
        Me.XtraScrollableControl18.Size = New System.Drawing.Size(124, 219)
        Me.XtraScrollableControl18.TabIndex = 0
        '
        'optSleeveHemShape7
        '
        Me.optSleeveHemShape7.Enabled = False
        Me.optSleeveHemShape7.Location = New System.Drawing.Point(10, 187)
        Me.optSleeveHemShape7.Name = "optSleeveHemShape7"
        Me.optSleeveHemShape7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape7.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape7.Properties.Caption = "Godet"
        Me.optSleeveHemShape7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape7.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape7.Size = New System.Drawing.Size(96, 20)
        Me.optSleeveHemShape7.TabIndex = 10
        Me.optSleeveHemShape7.TabStop = False
        Me.optSleeveHemShape7.Tag = "7"
        '
        'optSleeveHemShape8
        '
        Me.optSleeveHemShape8.Enabled = False
        Me.optSleeveHemShape8.Location = New System.Drawing.Point(10, 162)
        Me.optSleeveHemShape8.Name = "optSleeveHemShape8"
        Me.optSleeveHemShape8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape8.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape8.Properties.Caption = "Wing Tip"
        Me.optSleeveHemShape8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape8.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape8.Size = New System.Drawing.Size(96, 20)
        Me.optSleeveHemShape8.TabIndex = 9
        Me.optSleeveHemShape8.TabStop = False
        Me.optSleeveHemShape8.Tag = "8"
        '
        'optSleeveHemShape6
        '
        Me.optSleeveHemShape6.Enabled = False
        Me.optSleeveHemShape6.Location = New System.Drawing.Point(10, 137)
        Me.optSleeveHemShape6.Name = "optSleeveHemShape6"
        Me.optSleeveHemShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape6.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape6.Properties.Caption = "Pointed"
        Me.optSleeveHemShape6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape6.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape6.Size = New System.Drawing.Size(96, 20)
        Me.optSleeveHemShape6.TabIndex = 8
        Me.optSleeveHemShape6.TabStop = False
        Me.optSleeveHemShape6.Tag = "6"
        '
        'optSleeveHemShape5
        '
        Me.optSleeveHemShape5.Enabled = False
        Me.optSleeveHemShape5.Location = New System.Drawing.Point(10, 112)
        Me.optSleeveHemShape5.Name = "optSleeveHemShape5"
        Me.optSleeveHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape5.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape5.Properties.Caption = "Notched"
        Me.optSleeveHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape5.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape5.Size = New System.Drawing.Size(96, 20)
        Me.optSleeveHemShape5.TabIndex = 7
        Me.optSleeveHemShape5.TabStop = False
        Me.optSleeveHemShape5.Tag = "5"
        '
        'optSleeveHemShape4
        '
        Me.optSleeveHemShape4.Enabled = False
        Me.optSleeveHemShape4.Location = New System.Drawing.Point(10, 87)
        Me.optSleeveHemShape4.Name = "optSleeveHemShape4"
        Me.optSleeveHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape4.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape4.Properties.Caption = "Pleated"
        Me.optSleeveHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape4.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape4.Size = New System.Drawing.Size(96, 20)
        Me.optSleeveHemShape4.TabIndex = 6
        Me.optSleeveHemShape4.TabStop = False
        Me.optSleeveHemShape4.Tag = "4"
        '
        'optSleeveHemShape3
        '
        Me.optSleeveHemShape3.Enabled = False
        Me.optSleeveHemShape3.Location = New System.Drawing.Point(10, 62)
        Me.optSleeveHemShape3.Name = "optSleeveHemShape3"
        Me.optSleeveHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape3.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape3.Properties.Caption = "Gathered"
        Me.optSleeveHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape3.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape3.Size = New System.Drawing.Size(96, 20)
        Me.optSleeveHemShape3.TabIndex = 2
        Me.optSleeveHemShape3.TabStop = False
        Me.optSleeveHemShape3.Tag = "3"
        '
        'optSleeveHemShape2
        '
        Me.optSleeveHemShape2.Enabled = False
        Me.optSleeveHemShape2.Location = New System.Drawing.Point(10, 37)
        Me.optSleeveHemShape2.Name = "optSleeveHemShape2"
        Me.optSleeveHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape2.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape2.Properties.Caption = "Curved"
        Me.optSleeveHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape2.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape2.Size = New System.Drawing.Size(96, 20)
        Me.optSleeveHemShape2.TabIndex = 1
        Me.optSleeveHemShape2.TabStop = False
        Me.optSleeveHemShape2.Tag = "2"
        '
        'optSleeveHemShape1
        '
        Me.optSleeveHemShape1.EditValue = True
        Me.optSleeveHemShape1.Enabled = False
        Me.optSleeveHemShape1.Location = New System.Drawing.Point(10, 12)
        Me.optSleeveHemShape1.Name = "optSleeveHemShape1"
        Me.optSleeveHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape1.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape1.Properties.Caption = "Straight"
        Me.optSleeveHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape1.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape1.Size = New System.Drawing.Size(96, 20)
        Me.optSleeveHemShape1.TabIndex = 0
        Me.optSleeveHemShape1.Tag = "1"
        '
        'grpSlvUnderarm
        '
        Me.grpSlvUnderarm.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvUnderarm.Appearance.Options.UseBackColor = True
        Me.grpSlvUnderarm.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvUnderarm.AppearanceCaption.Options.UseFont = True
        Me.grpSlvUnderarm.Controls.Add(Me.XtraScrollableControl14)
        Me.grpSlvUnderarm.Location = New System.Drawing.Point(201, 6)
        Me.grpSlvUnderarm.Name = "grpSlvUnderarm"
        Me.grpSlvUnderarm.Size = New System.Drawing.Size(128, 240)
        Me.grpSlvUnderarm.TabIndex = 17
        Me.grpSlvUnderarm.Text = "Underarm"
        '
        'XtraScrollableControl14
        '
        Me.XtraScrollableControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl14.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl14.Controls.Add(Me.chkSleeveGusset)
        Me.XtraScrollableControl14.Controls.Add(Me.LabelControl102)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam6)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam5)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam4)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam3)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam2)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam1)
        Me.XtraScrollableControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl14.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl14.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl14.Name = "XtraScrollableControl14"
        Me.XtraScrollableControl14.Size = New System.Drawing.Size(124, 215)
        Me.XtraScrollableControl14.TabIndex = 0
        '
        'chkSleeveGusset
        '
        Me.chkSleeveGusset.Location = New System.Drawing.Point(12, 177)
        Me.chkSleeveGusset.Name = "chkSleeveGusset"
        Me.chkSleeveGusset.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSleeveGusset.Properties.Appearance.Options.UseFont = True
        Me.chkSleeveGusset.Properties.Caption = "Gusset"
        Me.chkSleeveGusset.Size = New System.Drawing.Size(82, 20)
        Me.chkSleeveGusset.TabIndex = 18
        '
        'LabelControl102
        '
        Me.LabelControl102.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl102.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl102.Appearance.Options.UseBackColor = True
        Me.LabelControl102.Appearance.Options.UseFont = True
        Me.LabelControl102.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl102.Location = New System.Drawing.Point(7, 162)
        Me.LabelControl102.Name = "LabelControl102"
        Me.LabelControl102.Size = New System.Drawing.Size(87, 2)
        Me.LabelControl102.TabIndex = 19
        '
        'optUnderarmSeam6
        '
        Me.optUnderarmSeam6.Enabled = False
        Me.optUnderarmSeam6.Location = New System.Drawing.Point(10, 131)
        Me.optUnderarmSeam6.Name = "optUnderarmSeam6"
        Me.optUnderarmSeam6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam6.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam6.Properties.Caption = "Flared"
        Me.optUnderarmSeam6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam6.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam6.Size = New System.Drawing.Size(96, 20)
        Me.optUnderarmSeam6.TabIndex = 8
        Me.optUnderarmSeam6.TabStop = False
        Me.optUnderarmSeam6.Tag = "6"
        '
        'optUnderarmSeam5
        '
        Me.optUnderarmSeam5.Enabled = False
        Me.optUnderarmSeam5.Location = New System.Drawing.Point(10, 106)
        Me.optUnderarmSeam5.Name = "optUnderarmSeam5"
        Me.optUnderarmSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam5.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam5.Properties.Caption = "Elbow Dart"
        Me.optUnderarmSeam5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam5.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam5.Size = New System.Drawing.Size(96, 20)
        Me.optUnderarmSeam5.TabIndex = 7
        Me.optUnderarmSeam5.TabStop = False
        Me.optUnderarmSeam5.Tag = "5"
        '
        'optUnderarmSeam4
        '
        Me.optUnderarmSeam4.Enabled = False
        Me.optUnderarmSeam4.Location = New System.Drawing.Point(10, 81)
        Me.optUnderarmSeam4.Name = "optUnderarmSeam4"
        Me.optUnderarmSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam4.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam4.Properties.Caption = "Wrist Dart"
        Me.optUnderarmSeam4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam4.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam4.Size = New System.Drawing.Size(96, 20)
        Me.optUnderarmSeam4.TabIndex = 6
        Me.optUnderarmSeam4.TabStop = False
        Me.optUnderarmSeam4.Tag = "4"
        '
        'optUnderarmSeam3
        '
        Me.optUnderarmSeam3.Enabled = False
        Me.optUnderarmSeam3.Location = New System.Drawing.Point(10, 56)
        Me.optUnderarmSeam3.Name = "optUnderarmSeam3"
        Me.optUnderarmSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam3.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam3.Properties.Caption = "Curved"
        Me.optUnderarmSeam3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam3.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam3.Size = New System.Drawing.Size(96, 20)
        Me.optUnderarmSeam3.TabIndex = 2
        Me.optUnderarmSeam3.TabStop = False
        Me.optUnderarmSeam3.Tag = "3"
        '
        'optUnderarmSeam2
        '
        Me.optUnderarmSeam2.Enabled = False
        Me.optUnderarmSeam2.Location = New System.Drawing.Point(10, 31)
        Me.optUnderarmSeam2.Name = "optUnderarmSeam2"
        Me.optUnderarmSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam2.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam2.Properties.Caption = "Straight"
        Me.optUnderarmSeam2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam2.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam2.Size = New System.Drawing.Size(96, 20)
        Me.optUnderarmSeam2.TabIndex = 1
        Me.optUnderarmSeam2.TabStop = False
        Me.optUnderarmSeam2.Tag = "2"
        '
        'optUnderarmSeam1
        '
        Me.optUnderarmSeam1.EditValue = True
        Me.optUnderarmSeam1.Enabled = False
        Me.optUnderarmSeam1.Location = New System.Drawing.Point(10, 6)
        Me.optUnderarmSeam1.Name = "optUnderarmSeam1"
        Me.optUnderarmSeam1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam1.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam1.Properties.Caption = "Tapered"
        Me.optUnderarmSeam1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam1.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam1.Size = New System.Drawing.Size(96, 20)
        Me.optUnderarmSeam1.TabIndex = 0
        Me.optUnderarmSeam1.Tag = "1"
        '
        'tabCollar
        '
        Me.tabCollar.AutoScroll = True
        Me.tabCollar.Controls.Add(Me.GroupControl29)
        Me.tabCollar.Controls.Add(Me.GroupControl19)
        Me.tabCollar.Controls.Add(Me.GroupControl20)
        Me.tabCollar.Controls.Add(Me.grpCollarStyle)
        Me.tabCollar.Controls.Add(Me.grpCollarSettings)
        Me.tabCollar.Controls.Add(Me.grpCollarRoll)
        Me.tabCollar.Controls.Add(Me.grpCollarShawlNotch)
        Me.tabCollar.Controls.Add(Me.grpCollarNotch)
        Me.tabCollar.ImageOptions.Image = CType(resources.GetObject("tabCollar.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCollar.Name = "tabCollar"
        Me.tabCollar.Size = New System.Drawing.Size(891, 704)
        Me.tabCollar.Text = "Collar"
        '
        'GroupControl29
        '
        Me.GroupControl29.Appearance.Options.UseFont = True
        Me.GroupControl29.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl29.AppearanceCaption.Options.UseFont = True
        Me.GroupControl29.Controls.Add(Me.lstCollarStyles)
        Me.GroupControl29.Location = New System.Drawing.Point(15, 12)
        Me.GroupControl29.Name = "GroupControl29"
        Me.GroupControl29.Size = New System.Drawing.Size(157, 600)
        Me.GroupControl29.TabIndex = 365
        Me.GroupControl29.Text = "Collar Style"
        '
        'lstCollarStyles
        '
        Me.lstCollarStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstCollarStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCollarStyles.Appearance.Options.UseBackColor = True
        Me.lstCollarStyles.Appearance.Options.UseFont = True
        Me.lstCollarStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstCollarStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstCollarStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstCollarStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstCollarStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstCollarStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstCollarStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstCollarStyles.AppearanceSelected.Options.UseFont = True
        Me.lstCollarStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCollarStyles.ImageList = Me.imgStyles
        Me.lstCollarStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstCollarStyles.Name = "lstCollarStyles"
        Me.lstCollarStyles.Size = New System.Drawing.Size(153, 575)
        Me.lstCollarStyles.TabIndex = 361
        '
        'GroupControl19
        '
        Me.GroupControl19.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl19.Appearance.Options.UseBackColor = True
        Me.GroupControl19.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl19.AppearanceCaption.Options.UseFont = True
        Me.GroupControl19.Controls.Add(Me.XtraScrollableControl10)
        Me.GroupControl19.Location = New System.Drawing.Point(305, 295)
        Me.GroupControl19.Name = "GroupControl19"
        Me.GroupControl19.Size = New System.Drawing.Size(112, 87)
        Me.GroupControl19.TabIndex = 50
        Me.GroupControl19.Text = "Lapel Shape"
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.optLapelShape2)
        Me.XtraScrollableControl10.Controls.Add(Me.optLapelShape1)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(108, 62)
        Me.XtraScrollableControl10.TabIndex = 0
        '
        'optLapelShape2
        '
        Me.optLapelShape2.Location = New System.Drawing.Point(12, 35)
        Me.optLapelShape2.Name = "optLapelShape2"
        Me.optLapelShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapelShape2.Properties.Appearance.Options.UseFont = True
        Me.optLapelShape2.Properties.Caption = "Clover"
        Me.optLapelShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapelShape2.Properties.RadioGroupIndex = 1
        Me.optLapelShape2.Size = New System.Drawing.Size(88, 20)
        Me.optLapelShape2.TabIndex = 1
        Me.optLapelShape2.TabStop = False
        Me.optLapelShape2.Tag = "2"
        '
        'optLapelShape1
        '
        Me.optLapelShape1.EditValue = True
        Me.optLapelShape1.Location = New System.Drawing.Point(12, 8)
        Me.optLapelShape1.Name = "optLapelShape1"
        Me.optLapelShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapelShape1.Properties.Appearance.Options.UseFont = True
        Me.optLapelShape1.Properties.Caption = "Straight"
        Me.optLapelShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapelShape1.Properties.RadioGroupIndex = 1
        Me.optLapelShape1.Size = New System.Drawing.Size(88, 20)
        Me.optLapelShape1.TabIndex = 0
        Me.optLapelShape1.Tag = "1"
        '
        'GroupControl20
        '
        Me.GroupControl20.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl20.Appearance.Options.UseBackColor = True
        Me.GroupControl20.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl20.AppearanceCaption.Options.UseFont = True
        Me.GroupControl20.Controls.Add(Me.XtraScrollableControl22)
        Me.GroupControl20.Location = New System.Drawing.Point(305, 152)
        Me.GroupControl20.Name = "GroupControl20"
        Me.GroupControl20.Size = New System.Drawing.Size(112, 137)
        Me.GroupControl20.TabIndex = 49
        Me.GroupControl20.Tag = "1"
        Me.GroupControl20.Text = "Lapel Style"
        '
        'XtraScrollableControl22
        '
        Me.XtraScrollableControl22.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl22.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl22.Controls.Add(Me.optLapel3)
        Me.XtraScrollableControl22.Controls.Add(Me.optLapel2)
        Me.XtraScrollableControl22.Controls.Add(Me.optLapel1)
        Me.XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl22.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl22.Name = "XtraScrollableControl22"
        Me.XtraScrollableControl22.Size = New System.Drawing.Size(108, 112)
        Me.XtraScrollableControl22.TabIndex = 0
        '
        'optLapel3
        '
        Me.optLapel3.Enabled = False
        Me.optLapel3.Location = New System.Drawing.Point(8, 70)
        Me.optLapel3.Name = "optLapel3"
        Me.optLapel3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel3.Properties.Appearance.Options.UseFont = True
        Me.optLapel3.Properties.Caption = "Squared"
        Me.optLapel3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapel3.Properties.RadioGroupIndex = 1
        Me.optLapel3.Size = New System.Drawing.Size(89, 20)
        Me.optLapel3.TabIndex = 1
        Me.optLapel3.TabStop = False
        Me.optLapel3.Tag = "3"
        '
        'optLapel2
        '
        Me.optLapel2.Enabled = False
        Me.optLapel2.Location = New System.Drawing.Point(7, 41)
        Me.optLapel2.Name = "optLapel2"
        Me.optLapel2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel2.Properties.Appearance.Options.UseFont = True
        Me.optLapel2.Properties.Caption = "Peaked"
        Me.optLapel2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapel2.Properties.RadioGroupIndex = 1
        Me.optLapel2.Size = New System.Drawing.Size(89, 20)
        Me.optLapel2.TabIndex = 1
        Me.optLapel2.TabStop = False
        Me.optLapel2.Tag = "2"
        '
        'optLapel1
        '
        Me.optLapel1.EditValue = True
        Me.optLapel1.Enabled = False
        Me.optLapel1.Location = New System.Drawing.Point(8, 12)
        Me.optLapel1.Name = "optLapel1"
        Me.optLapel1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel1.Properties.Appearance.Options.UseFont = True
    End Sub

End Class
