Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDresses))
        Me.cmbGodetHeight.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.cmbGodetHeight.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGodetHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbGodetHeight.TabIndex = 32
        '
        'cmbRuffleGathers
        '
        Me.cmbRuffleGathers.Enabled = False
        Me.cmbRuffleGathers.Location = New System.Drawing.Point(158, 37)
        Me.cmbRuffleGathers.Name = "cmbRuffleGathers"
        Me.cmbRuffleGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuffleGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbRuffleGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbRuffleGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbRuffleGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleGathers.Properties.DropDownRows = 15
        Me.cmbRuffleGathers.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleGathers.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleGathers.Size = New System.Drawing.Size(63, 22)
        Me.cmbRuffleGathers.TabIndex = 30
        '
        'LabelControl111
        '
        Me.LabelControl111.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl111.Appearance.Options.UseFont = True
        Me.LabelControl111.Location = New System.Drawing.Point(13, 213)
        Me.LabelControl111.Name = "LabelControl111"
        Me.LabelControl111.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl111.TabIndex = 48
        Me.LabelControl111.Text = "Train Length:"
        '
        'LabelControl55
        '
        Me.LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl55.Appearance.Options.UseFont = True
        Me.LabelControl55.Location = New System.Drawing.Point(14, 67)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(124, 16)
        Me.LabelControl55.TabIndex = 26
        Me.LabelControl55.Text = "Hem Shape Depth:"
        '
        'LabelControl84
        '
        Me.LabelControl84.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl84.Appearance.Options.UseFont = True
        Me.LabelControl84.Location = New System.Drawing.Point(14, 142)
        Me.LabelControl84.Name = "LabelControl84"
        Me.LabelControl84.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl84.TabIndex = 27
        Me.LabelControl84.Text = "Godet Width:"
        '
        'LabelControl91
        '
        Me.LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl91.Appearance.Options.UseFont = True
        Me.LabelControl91.Location = New System.Drawing.Point(14, 115)
        Me.LabelControl91.Name = "LabelControl91"
        Me.LabelControl91.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl91.TabIndex = 26
        Me.LabelControl91.Text = "Godet Height:"
        '
        'LabelControl112
        '
        Me.LabelControl112.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl112.Appearance.Options.UseFont = True
        Me.LabelControl112.Location = New System.Drawing.Point(13, 40)
        Me.LabelControl112.Name = "LabelControl112"
        Me.LabelControl112.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl112.TabIndex = 24
        Me.LabelControl112.Text = "Hemline Gathers:"
        '
        'LabelControl127
        '
        Me.LabelControl127.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl127.Appearance.Options.UseFont = True
        Me.LabelControl127.Location = New System.Drawing.Point(13, 14)
        Me.LabelControl127.Name = "LabelControl127"
        Me.LabelControl127.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl127.TabIndex = 23
        Me.LabelControl127.Text = "Hemline Width:"
        '
        'cmbRuffleWidth
        '
        Me.cmbRuffleWidth.Enabled = False
        Me.cmbRuffleWidth.Location = New System.Drawing.Point(158, 11)
        Me.cmbRuffleWidth.Name = "cmbRuffleWidth"
        Me.cmbRuffleWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuffleWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbRuffleWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbRuffleWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbRuffleWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleWidth.Properties.DropDownRows = 15
        Me.cmbRuffleWidth.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleWidth.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbRuffleWidth.TabIndex = 22
        '
        'GroupControl41
        '
        Me.GroupControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl41.Appearance.Options.UseBackColor = True
        Me.GroupControl41.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl41.AppearanceCaption.Options.UseFont = True
        Me.GroupControl41.Controls.Add(Me.XtraScrollableControl70)
        Me.GroupControl41.Location = New System.Drawing.Point(17, 13)
        Me.GroupControl41.Name = "GroupControl41"
        Me.GroupControl41.Size = New System.Drawing.Size(148, 197)
        Me.GroupControl41.TabIndex = 53
        Me.GroupControl41.Text = "Hem Shape"
        '
        'XtraScrollableControl70
        '
        Me.XtraScrollableControl70.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl70.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl70.Controls.Add(Me.optHemShape9)
        Me.XtraScrollableControl70.Controls.Add(Me.optHemShape10)
        Me.XtraScrollableControl70.Controls.Add(Me.optHemShape7)
        Me.XtraScrollableControl70.Controls.Add(Me.optHemShape5)
        Me.XtraScrollableControl70.Controls.Add(Me.optHemShape3)
        Me.XtraScrollableControl70.Controls.Add(Me.optHemShape1)
        Me.XtraScrollableControl70.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl70.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl70.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl70.Name = "XtraScrollableControl70"
        Me.XtraScrollableControl70.Size = New System.Drawing.Size(144, 172)
        Me.XtraScrollableControl70.TabIndex = 0
        '
        'optHemShape9
        '
        Me.optHemShape9.Location = New System.Drawing.Point(10, 109)
        Me.optHemShape9.Name = "optHemShape9"
        Me.optHemShape9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape9.Properties.Appearance.Options.UseFont = True
        Me.optHemShape9.Properties.Caption = "High/Low"
        Me.optHemShape9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape9.Properties.RadioGroupIndex = 1
        Me.optHemShape9.Size = New System.Drawing.Size(120, 20)
        Me.optHemShape9.TabIndex = 35
        Me.optHemShape9.TabStop = False
        Me.optHemShape9.Tag = "9"
        '
        'optHemShape10
        '
        Me.optHemShape10.Location = New System.Drawing.Point(10, 134)
        Me.optHemShape10.Name = "optHemShape10"
        Me.optHemShape10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape10.Properties.Appearance.Options.UseFont = True
        Me.optHemShape10.Properties.Caption = "V Front/Back"
        Me.optHemShape10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape10.Properties.RadioGroupIndex = 1
        Me.optHemShape10.Size = New System.Drawing.Size(120, 20)
        Me.optHemShape10.TabIndex = 34
        Me.optHemShape10.TabStop = False
        Me.optHemShape10.Tag = "10"
        '
        'optHemShape7
        '
        Me.optHemShape7.Location = New System.Drawing.Point(10, 83)
        Me.optHemShape7.Name = "optHemShape7"
        Me.optHemShape7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape7.Properties.Appearance.Options.UseFont = True
        Me.optHemShape7.Properties.Caption = "V-Back"
        Me.optHemShape7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape7.Properties.RadioGroupIndex = 1
        Me.optHemShape7.Size = New System.Drawing.Size(120, 20)
        Me.optHemShape7.TabIndex = 8
        Me.optHemShape7.TabStop = False
        Me.optHemShape7.Tag = "7"
        '
        'optHemShape5
        '
        Me.optHemShape5.Location = New System.Drawing.Point(10, 58)
        Me.optHemShape5.Name = "optHemShape5"
        Me.optHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape5.Properties.Appearance.Options.UseFont = True
        Me.optHemShape5.Properties.Caption = "V-Side"
        Me.optHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape5.Properties.RadioGroupIndex = 1
        Me.optHemShape5.Size = New System.Drawing.Size(120, 20)
        Me.optHemShape5.TabIndex = 7
        Me.optHemShape5.TabStop = False
        Me.optHemShape5.Tag = "5"
        '
        'optHemShape3
        '
        Me.optHemShape3.Location = New System.Drawing.Point(10, 32)
        Me.optHemShape3.Name = "optHemShape3"
        Me.optHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape3.Properties.Appearance.Options.UseFont = True
        Me.optHemShape3.Properties.Caption = "V-Front"
        Me.optHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape3.Properties.RadioGroupIndex = 1
        Me.optHemShape3.Size = New System.Drawing.Size(120, 20)
        Me.optHemShape3.TabIndex = 2
        Me.optHemShape3.TabStop = False
        Me.optHemShape3.Tag = "3"
        '
        'optHemShape1
        '
        Me.optHemShape1.EditValue = True
        Me.optHemShape1.Location = New System.Drawing.Point(10, 6)
        Me.optHemShape1.Name = "optHemShape1"
        Me.optHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape1.Properties.Appearance.Options.UseFont = True
        Me.optHemShape1.Properties.Caption = "Straight"
        Me.optHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape1.Properties.RadioGroupIndex = 1
        Me.optHemShape1.Size = New System.Drawing.Size(120, 20)
        Me.optHemShape1.TabIndex = 0
        Me.optHemShape1.Tag = "1"
        '
        'GroupControl40
        '
        Me.GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl40.Appearance.Options.UseBackColor = True
        Me.GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl40.AppearanceCaption.Options.UseFont = True
        Me.GroupControl40.Controls.Add(Me.XtraScrollableControl74)
        Me.GroupControl40.Location = New System.Drawing.Point(180, 415)
        Me.GroupControl40.Name = "GroupControl40"
        Me.GroupControl40.Size = New System.Drawing.Size(121, 131)
        Me.GroupControl40.TabIndex = 52
        Me.GroupControl40.Text = "Godet Style"
        '
        'XtraScrollableControl74
        '
        Me.XtraScrollableControl74.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl74.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl74.Controls.Add(Me.optGodetStyle3)
        Me.XtraScrollableControl74.Controls.Add(Me.optGodetStyle2)
        Me.XtraScrollableControl74.Controls.Add(Me.optGodetStyle1)
        Me.XtraScrollableControl74.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl74.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl74.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl74.Name = "XtraScrollableControl74"
        Me.XtraScrollableControl74.Size = New System.Drawing.Size(117, 106)
        Me.XtraScrollableControl74.TabIndex = 0
        '
        'optGodetStyle3
        '
        Me.optGodetStyle3.Enabled = False
        Me.optGodetStyle3.Location = New System.Drawing.Point(10, 67)
        Me.optGodetStyle3.Name = "optGodetStyle3"
        Me.optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle3.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle3.Properties.Caption = "Circle"
        Me.optGodetStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGodetStyle3.Properties.RadioGroupIndex = 1
        Me.optGodetStyle3.Size = New System.Drawing.Size(102, 20)
        Me.optGodetStyle3.TabIndex = 2
        Me.optGodetStyle3.TabStop = False
        Me.optGodetStyle3.Tag = "3"
        '
        'optGodetStyle2
        '
        Me.optGodetStyle2.Enabled = False
        Me.optGodetStyle2.Location = New System.Drawing.Point(10, 37)
        Me.optGodetStyle2.Name = "optGodetStyle2"
        Me.optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle2.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle2.Properties.Caption = "Semi-Circle"
        Me.optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGodetStyle2.Properties.RadioGroupIndex = 1
        Me.optGodetStyle2.Size = New System.Drawing.Size(102, 20)
        Me.optGodetStyle2.TabIndex = 1
        Me.optGodetStyle2.TabStop = False
        Me.optGodetStyle2.Tag = "2"
        '
        'optGodetStyle1
        '
        Me.optGodetStyle1.EditValue = True
        Me.optGodetStyle1.Enabled = False
        Me.optGodetStyle1.Location = New System.Drawing.Point(10, 6)
        Me.optGodetStyle1.Name = "optGodetStyle1"
        Me.optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle1.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle1.Properties.Caption = "Triangle"
        Me.optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGodetStyle1.Properties.RadioGroupIndex = 1
        Me.optGodetStyle1.Size = New System.Drawing.Size(102, 20)
        Me.optGodetStyle1.TabIndex = 0
        Me.optGodetStyle1.Tag = "1"
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl75)
        Me.GroupControl39.Location = New System.Drawing.Point(17, 224)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(148, 322)
        Me.GroupControl39.TabIndex = 50
        Me.GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl75
        '
        Me.XtraScrollableControl75.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl75.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl75.Controls.Add(Me.optHem0)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem10)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem9)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem8)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem7)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem6)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem5)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem4)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem3)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem2)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem1)
        Me.XtraScrollableControl75.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl75.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl75.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl75.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl75.Name = "XtraScrollableControl75"
        Me.XtraScrollableControl75.Size = New System.Drawing.Size(144, 297)
        Me.XtraScrollableControl75.TabIndex = 0
        '
        'optHem0
        '
        Me.optHem0.EditValue = True
        Me.optHem0.Location = New System.Drawing.Point(10, 3)
        Me.optHem0.Name = "optHem0"
        Me.optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem0.Properties.Appearance.Options.UseFont = True
        Me.optHem0.Properties.Caption = "None"
        Me.optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem0.Properties.RadioGroupIndex = 1
        Me.optHem0.Size = New System.Drawing.Size(120, 20)
        Me.optHem0.TabIndex = 11
        Me.optHem0.Tag = "0"
        '
        'optHem10
        '
        Me.optHem10.Location = New System.Drawing.Point(10, 253)
        Me.optHem10.Name = "optHem10"
        Me.optHem10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem10.Properties.Appearance.Options.UseFont = True
        Me.optHem10.Properties.Caption = "Band"
        Me.optHem10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem10.Properties.RadioGroupIndex = 1
        Me.optHem10.Size = New System.Drawing.Size(120, 20)
        Me.optHem10.TabIndex = 10
        Me.optHem10.TabStop = False
        Me.optHem10.Tag = "10"
        '
        'optHem9
        '
        Me.optHem9.Location = New System.Drawing.Point(10, 228)
        Me.optHem9.Name = "optHem9"
        Me.optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem9.Properties.Appearance.Options.UseFont = True
        Me.optHem9.Properties.Caption = "Pleats"
        Me.optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem9.Properties.RadioGroupIndex = 1
        Me.optHem9.Size = New System.Drawing.Size(120, 20)
        Me.optHem9.TabIndex = 10
        Me.optHem9.TabStop = False
        Me.optHem9.Tag = "9"
        '
        'optHem8
        '
        Me.optHem8.Location = New System.Drawing.Point(10, 203)
        Me.optHem8.Name = "optHem8"
        Me.optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem8.Properties.Appearance.Options.UseFont = True
        Me.optHem8.Properties.Caption = "Ribbing"
        Me.optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem8.Properties.RadioGroupIndex = 1
        Me.optHem8.Size = New System.Drawing.Size(120, 20)
        Me.optHem8.TabIndex = 10
        Me.optHem8.TabStop = False
        Me.optHem8.Tag = "8"
        '
        'optHem7
        '
        Me.optHem7.Location = New System.Drawing.Point(10, 178)
        Me.optHem7.Name = "optHem7"
        Me.optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem7.Properties.Appearance.Options.UseFont = True
        Me.optHem7.Properties.Caption = "Handkerchief"
        Me.optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem7.Properties.RadioGroupIndex = 1
        Me.optHem7.Size = New System.Drawing.Size(120, 20)
        Me.optHem7.TabIndex = 9
        Me.optHem7.TabStop = False
        Me.optHem7.Tag = "7"
        '
        'optHem6
        '
        Me.optHem6.Location = New System.Drawing.Point(10, 153)
        Me.optHem6.Name = "optHem6"
        Me.optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem6.Properties.Appearance.Options.UseFont = True
        Me.optHem6.Properties.Caption = "Godets"
        Me.optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem6.Properties.RadioGroupIndex = 1
        Me.optHem6.Size = New System.Drawing.Size(120, 20)
        Me.optHem6.TabIndex = 8
        Me.optHem6.TabStop = False
        Me.optHem6.Tag = "6"
        '
        'optHem5
        '
        Me.optHem5.Location = New System.Drawing.Point(10, 128)
        Me.optHem5.Name = "optHem5"
        Me.optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem5.Properties.Appearance.Options.UseFont = True
        Me.optHem5.Properties.Caption = "Points"
        Me.optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem5.Properties.RadioGroupIndex = 1
        Me.optHem5.Size = New System.Drawing.Size(120, 20)
        Me.optHem5.TabIndex = 7
        Me.optHem5.TabStop = False
        Me.optHem5.Tag = "5"
        '
        'optHem4
        '
        Me.optHem4.Location = New System.Drawing.Point(10, 103)
        Me.optHem4.Name = "optHem4"
        Me.optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem4.Properties.Appearance.Options.UseFont = True
        Me.optHem4.Properties.Caption = "Scallops"
        Me.optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem4.Properties.RadioGroupIndex = 1
        Me.optHem4.Size = New System.Drawing.Size(120, 20)
        Me.optHem4.TabIndex = 6
        Me.optHem4.TabStop = False
        Me.optHem4.Tag = "4"
        '
        'optHem3
        '
        Me.optHem3.Location = New System.Drawing.Point(10, 78)
        Me.optHem3.Name = "optHem3"
        Me.optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem3.Properties.Appearance.Options.UseFont = True
        Me.optHem3.Properties.Caption = "Graduated"
        Me.optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem3.Properties.RadioGroupIndex = 1
        Me.optHem3.Size = New System.Drawing.Size(120, 20)
        Me.optHem3.TabIndex = 2
        Me.optHem3.TabStop = False
        Me.optHem3.Tag = "3"
        '
        'optHem2
        '
        Me.optHem2.Location = New System.Drawing.Point(10, 53)
        Me.optHem2.Name = "optHem2"
        Me.optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem2.Properties.Appearance.Options.UseFont = True
        Me.optHem2.Properties.Caption = "Flounce"
        Me.optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem2.Properties.RadioGroupIndex = 1
        Me.optHem2.Size = New System.Drawing.Size(120, 20)
        Me.optHem2.TabIndex = 1
        Me.optHem2.TabStop = False
        Me.optHem2.Tag = "2"
        '
        'optHem1
        '
        Me.optHem1.Location = New System.Drawing.Point(10, 28)
        Me.optHem1.Name = "optHem1"
        Me.optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem1.Properties.Appearance.Options.UseFont = True
        Me.optHem1.Properties.Caption = "Ruffle"
        Me.optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem1.Properties.RadioGroupIndex = 1
        Me.optHem1.Size = New System.Drawing.Size(120, 20)
        Me.optHem1.TabIndex = 0
        Me.optHem1.TabStop = False
        Me.optHem1.Tag = "1"
        '
        'GroupControl13
        '
        Me.GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl13.Appearance.Options.UseBackColor = True
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.XtraScrollableControl53)
        Me.GroupControl13.Location = New System.Drawing.Point(180, 288)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(121, 115)
        Me.GroupControl13.TabIndex = 47
        Me.GroupControl13.Text = "Train Hem"
        '
        'XtraScrollableControl53
        '
        Me.XtraScrollableControl53.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl53.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl53.Controls.Add(Me.optTrainHem3)
        Me.XtraScrollableControl53.Controls.Add(Me.optTrainHem2)
        Me.XtraScrollableControl53.Controls.Add(Me.optTrainHem1)
        Me.XtraScrollableControl53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl53.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl53.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl53.Name = "XtraScrollableControl53"
        Me.XtraScrollableControl53.Size = New System.Drawing.Size(117, 90)
        Me.XtraScrollableControl53.TabIndex = 0
        '
        'optTrainHem3
        '
        Me.optTrainHem3.Enabled = False
        Me.optTrainHem3.Location = New System.Drawing.Point(8, 63)
        Me.optTrainHem3.Name = "optTrainHem3"
        Me.optTrainHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrainHem3.Properties.Appearance.Options.UseFont = True
        Me.optTrainHem3.Properties.Caption = "Pointed"
        Me.optTrainHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrainHem3.Properties.RadioGroupIndex = 1
        Me.optTrainHem3.Size = New System.Drawing.Size(86, 20)
        Me.optTrainHem3.TabIndex = 2
        Me.optTrainHem3.TabStop = False
        Me.optTrainHem3.Tag = "3"
        '
        'optTrainHem2
        '
        Me.optTrainHem2.Enabled = False
        Me.optTrainHem2.Location = New System.Drawing.Point(8, 35)
        Me.optTrainHem2.Name = "optTrainHem2"
        Me.optTrainHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrainHem2.Properties.Appearance.Options.UseFont = True
        Me.optTrainHem2.Properties.Caption = "Oval"
        Me.optTrainHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrainHem2.Properties.RadioGroupIndex = 1
        Me.optTrainHem2.Size = New System.Drawing.Size(86, 20)
        Me.optTrainHem2.TabIndex = 1
        Me.optTrainHem2.TabStop = False
        Me.optTrainHem2.Tag = "2"
        '
        'optTrainHem1
        '
        Me.optTrainHem1.EditValue = True
        Me.optTrainHem1.Enabled = False
        Me.optTrainHem1.Location = New System.Drawing.Point(8, 7)
        Me.optTrainHem1.Name = "optTrainHem1"
        Me.optTrainHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrainHem1.Properties.Appearance.Options.UseFont = True
        Me.optTrainHem1.Properties.Caption = "Straight"
        Me.optTrainHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrainHem1.Properties.RadioGroupIndex = 1
        Me.optTrainHem1.Size = New System.Drawing.Size(86, 20)
        Me.optTrainHem1.TabIndex = 0
        Me.optTrainHem1.Tag = "1"
        '
        'GroupControl28
        '
        Me.GroupControl28.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl28.Appearance.Options.UseBackColor = True
        Me.GroupControl28.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl28.AppearanceCaption.Options.UseFont = True
        Me.GroupControl28.Controls.Add(Me.XtraScrollableControl71)
        Me.GroupControl28.Location = New System.Drawing.Point(180, 160)
        Me.GroupControl28.Name = "GroupControl28"
        Me.GroupControl28.Size = New System.Drawing.Size(121, 112)
        Me.GroupControl28.TabIndex = 46
        Me.GroupControl28.Text = "Train Waist"
        '
        'XtraScrollableControl71
        '
        Me.XtraScrollableControl71.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl71.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl71.Controls.Add(Me.optTrainWaist3)
        Me.XtraScrollableControl71.Controls.Add(Me.optTrainWaist2)
        Me.XtraScrollableControl71.Controls.Add(Me.optTrainWaist1)
        Me.XtraScrollableControl71.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl71.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl71.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl71.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl71.Name = "XtraScrollableControl71"
        Me.XtraScrollableControl71.Size = New System.Drawing.Size(117, 87)
        Me.XtraScrollableControl71.TabIndex = 0
        Me.XtraScrollableControl71.Tag = "2"
        '
        'optTrainWaist3
        '
        Me.optTrainWaist3.Enabled = False
        Me.optTrainWaist3.Location = New System.Drawing.Point(8, 61)
        Me.optTrainWaist3.Name = "optTrainWaist3"
        Me.optTrainWaist3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrainWaist3.Properties.Appearance.Options.UseFont = True
        Me.optTrainWaist3.Properties.Caption = "Gathered"
        Me.optTrainWaist3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrainWaist3.Properties.RadioGroupIndex = 1
        Me.optTrainWaist3.Size = New System.Drawing.Size(86, 20)
        Me.optTrainWaist3.TabIndex = 2
        Me.optTrainWaist3.TabStop = False
        Me.optTrainWaist3.Tag = "3"
        '
        'optTrainWaist2
        '
        Me.optTrainWaist2.Enabled = False
        Me.optTrainWaist2.Location = New System.Drawing.Point(8, 33)
        Me.optTrainWaist2.Name = "optTrainWaist2"
        Me.optTrainWaist2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrainWaist2.Properties.Appearance.Options.UseFont = True
        Me.optTrainWaist2.Properties.Caption = "Pleated"
        Me.optTrainWaist2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrainWaist2.Properties.RadioGroupIndex = 1
        Me.optTrainWaist2.Size = New System.Drawing.Size(86, 20)
        Me.optTrainWaist2.TabIndex = 1
        Me.optTrainWaist2.TabStop = False
        Me.optTrainWaist2.Tag = "2"
        '
        'optTrainWaist1
        '
        Me.optTrainWaist1.EditValue = True
        Me.optTrainWaist1.Enabled = False
        Me.optTrainWaist1.Location = New System.Drawing.Point(8, 5)
        Me.optTrainWaist1.Name = "optTrainWaist1"
        Me.optTrainWaist1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrainWaist1.Properties.Appearance.Options.UseFont = True
        Me.optTrainWaist1.Properties.Caption = "Fitted"
        Me.optTrainWaist1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrainWaist1.Properties.RadioGroupIndex = 1
        Me.optTrainWaist1.Size = New System.Drawing.Size(86, 20)
        Me.optTrainWaist1.TabIndex = 0
        Me.optTrainWaist1.Tag = "1"
        '
        'GroupControl29
        '
        Me.GroupControl29.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl29.Appearance.Options.UseBackColor = True
        Me.GroupControl29.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl29.AppearanceCaption.Options.UseFont = True
        Me.GroupControl29.Controls.Add(Me.XtraScrollableControl72)
        Me.GroupControl29.Location = New System.Drawing.Point(180, 13)
        Me.GroupControl29.Name = "GroupControl29"
        Me.GroupControl29.Size = New System.Drawing.Size(121, 133)
        Me.GroupControl29.TabIndex = 45
        Me.GroupControl29.Text = "Train Style"
        '
        'XtraScrollableControl72
        '
        Me.XtraScrollableControl72.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl72.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl72.Controls.Add(Me.optTrain2)
        Me.XtraScrollableControl72.Controls.Add(Me.optTrain1)
        Me.XtraScrollableControl72.Controls.Add(Me.optTrain0)
        Me.XtraScrollableControl72.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl72.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl72.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl72.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl72.Name = "XtraScrollableControl72"
        Me.XtraScrollableControl72.Size = New System.Drawing.Size(117, 108)
        Me.XtraScrollableControl72.TabIndex = 0
        '
        'optTrain2
        '
        Me.optTrain2.Location = New System.Drawing.Point(8, 68)
        Me.optTrain2.Name = "optTrain2"
        Me.optTrain2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrain2.Properties.Appearance.Options.UseFont = True
        Me.optTrain2.Properties.Caption = "Detachable"
        Me.optTrain2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrain2.Properties.RadioGroupIndex = 1
        Me.optTrain2.Size = New System.Drawing.Size(95, 20)
        Me.optTrain2.TabIndex = 2
        Me.optTrain2.TabStop = False
        Me.optTrain2.Tag = "2"
        '
        'optTrain1
        '
        Me.optTrain1.Location = New System.Drawing.Point(8, 37)
        Me.optTrain1.Name = "optTrain1"
        Me.optTrain1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrain1.Properties.Appearance.Options.UseFont = True
        Me.optTrain1.Properties.Caption = "Cut On"
        Me.optTrain1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrain1.Properties.RadioGroupIndex = 1
        Me.optTrain1.Size = New System.Drawing.Size(95, 20)
        Me.optTrain1.TabIndex = 1
        Me.optTrain1.TabStop = False
        Me.optTrain1.Tag = "1"
        '
        'optTrain0
        '
        Me.optTrain0.EditValue = True
        Me.optTrain0.Location = New System.Drawing.Point(8, 7)
        Me.optTrain0.Name = "optTrain0"
        Me.optTrain0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrain0.Properties.Appearance.Options.UseFont = True
        Me.optTrain0.Properties.Caption = "No Train"
        Me.optTrain0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrain0.Properties.RadioGroupIndex = 1
        Me.optTrain0.Size = New System.Drawing.Size(95, 20)
        Me.optTrain0.TabIndex = 0
        Me.optTrain0.Tag = "0"
        '
        'tabSettings
        '
        Me.tabSettings.AutoScroll = True
        Me.tabSettings.Controls.Add(Me.GroupControl14)
        Me.tabSettings.Controls.Add(Me.GroupControl19)
        Me.tabSettings.Controls.Add(Me.GroupControl27)
        Me.tabSettings.Controls.Add(Me.GroupControl47)
        Me.tabSettings.Controls.Add(Me.GroupControl44)
        Me.tabSettings.Controls.Add(Me.GroupControl43)
        Me.tabSettings.Controls.Add(Me.GroupControl45)
        Me.tabSettings.Controls.Add(Me.GroupControl42)
        Me.tabSettings.Controls.Add(Me.GroupControl46)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(945, 706)
        Me.tabSettings.Text = "Settings"
        '
        'GroupControl14
        '
        Me.GroupControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl14.Appearance.Options.UseBackColor = True
        Me.GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl14.AppearanceCaption.Options.UseFont = True
        Me.GroupControl14.Controls.Add(Me.XtraScrollableControl41)
        Me.GroupControl14.Location = New System.Drawing.Point(498, 140)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(253, 125)
        Me.GroupControl14.TabIndex = 138
        Me.GroupControl14.Text = "Neckline Shape"
        '
        'XtraScrollableControl41
        '
        Me.XtraScrollableControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl41.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl41.Controls.Add(Me.seBNeckLeftRight)
        Me.XtraScrollableControl41.Controls.Add(Me.seFNeckLeftRight)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl37)
        Me.XtraScrollableControl41.Controls.Add(Me.btnBNeckReset)
        Me.XtraScrollableControl41.Controls.Add(Me.btnFNeckReset)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl44)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl123)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl124)
        Me.XtraScrollableControl41.Controls.Add(Me.seBNeckUpDown)
        Me.XtraScrollableControl41.Controls.Add(Me.seFNeckUpDown)
        Me.XtraScrollableControl41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl41.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl41.Name = "XtraScrollableControl41"
        Me.XtraScrollableControl41.Size = New System.Drawing.Size(249, 100)
        Me.XtraScrollableControl41.TabIndex = 0
        '
        'seBNeckLeftRight
        '
        Me.seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckLeftRight.Location = New System.Drawing.Point(146, 66)
        Me.seBNeckLeftRight.Name = "seBNeckLeftRight"
        Me.seBNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seBNeckLeftRight.TabIndex = 132
        '
        'seFNeckLeftRight
        '
        Me.seFNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    End Sub
End Class
