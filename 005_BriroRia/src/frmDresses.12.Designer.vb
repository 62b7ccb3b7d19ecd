Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()

        Me.seFArmUpDown.TabIndex = 132
        Me.GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl13.Appearance.Options.UseBackColor = True
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.XtraScrollableControl22)
        Me.GroupControl13.Location = New System.Drawing.Point(513, 281)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(234, 80)
        Me.GroupControl13.TabIndex = 130
        Me.GroupControl13.Text = "Stretch Type"
        '
        'XtraScrollableControl22
        '
        Me.XtraScrollableControl22.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl22.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl22.Controls.Add(Me.cmbStretch)
        Me.XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl22.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl22.Name = "XtraScrollableControl22"
        Me.XtraScrollableControl22.Size = New System.Drawing.Size(230, 55)
        Me.XtraScrollableControl22.TabIndex = 0
        '
        'cmbStretch
        '
        Me.cmbStretch.Location = New System.Drawing.Point(17, 12)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.DropDownRows = 15
        Me.cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStretch.Size = New System.Drawing.Size(198, 22)
        Me.cmbStretch.TabIndex = 34
        '
        'GroupControl47
        '
        Me.GroupControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl47.Appearance.Options.UseBackColor = True
        Me.GroupControl47.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl47.AppearanceCaption.Options.UseFont = True
        Me.GroupControl47.Controls.Add(Me.XtraScrollableControl46)
        Me.GroupControl47.Location = New System.Drawing.Point(515, 375)
        Me.GroupControl47.Name = "GroupControl47"
        Me.GroupControl47.Size = New System.Drawing.Size(232, 120)
        Me.GroupControl47.TabIndex = 14
        Me.GroupControl47.Text = "Yoke Depth"
        '
        'XtraScrollableControl46
        '
        Me.XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl46.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl46.Controls.Add(Me.cmbBYokeDepth)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbYokeGathers)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl39)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl44)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl56)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbFYokeDepth)
        Me.XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl46.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl46.Name = "XtraScrollableControl46"
        Me.XtraScrollableControl46.Size = New System.Drawing.Size(228, 95)
        Me.XtraScrollableControl46.TabIndex = 0
        '
        'cmbBYokeDepth
        '
        Me.cmbBYokeDepth.Location = New System.Drawing.Point(137, 34)
        Me.cmbBYokeDepth.Name = "cmbBYokeDepth"
        Me.cmbBYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBYokeDepth.Properties.DropDownRows = 15
        Me.cmbBYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBYokeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbBYokeDepth.TabIndex = 30
        '
        'cmbYokeGathers
        '
        Me.cmbYokeGathers.Enabled = False
        Me.cmbYokeGathers.Location = New System.Drawing.Point(137, 59)
        Me.cmbYokeGathers.Name = "cmbYokeGathers"
        Me.cmbYokeGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYokeGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbYokeGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbYokeGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbYokeGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYokeGathers.Properties.DropDownRows = 15
        Me.cmbYokeGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbYokeGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYokeGathers.Size = New System.Drawing.Size(63, 22)
        Me.cmbYokeGathers.TabIndex = 129
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl39.Appearance.Options.UseFont = True
        Me.LabelControl39.Location = New System.Drawing.Point(12, 62)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(94, 16)
        Me.LabelControl39.TabIndex = 128
        Me.LabelControl39.Text = "Yoke Gathers:"
        '
        'LabelControl44
        '
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl44.Appearance.Options.UseFont = True
        Me.LabelControl44.Location = New System.Drawing.Point(14, 37)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl44.TabIndex = 24
        Me.LabelControl44.Text = "Back Yoke:"
        '
        'LabelControl56
        '
        Me.LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl56.Appearance.Options.UseFont = True
        Me.LabelControl56.Location = New System.Drawing.Point(14, 11)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl56.TabIndex = 23
        Me.LabelControl56.Text = "Front Yoke:"
        '
        'cmbFYokeDepth
        '
        Me.cmbFYokeDepth.Location = New System.Drawing.Point(137, 8)
        Me.cmbFYokeDepth.Name = "cmbFYokeDepth"
        Me.cmbFYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFYokeDepth.Properties.DropDownRows = 15
        Me.cmbFYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFYokeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFYokeDepth.TabIndex = 22
        '
        'GroupControl27
        '
        Me.GroupControl27.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl27.Appearance.Options.UseBackColor = True
        Me.GroupControl27.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl27.AppearanceCaption.Options.UseFont = True
        Me.GroupControl27.Controls.Add(Me.XtraScrollableControl69)
        Me.GroupControl27.Location = New System.Drawing.Point(19, 449)
        Me.GroupControl27.Name = "GroupControl27"
        Me.GroupControl27.Size = New System.Drawing.Size(232, 102)
        Me.GroupControl27.TabIndex = 16
        Me.GroupControl27.Text = "Waist Style Settings"
        '
        'XtraScrollableControl69
        '
        Me.XtraScrollableControl69.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl69.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl69.Controls.Add(Me.cmbCbWaistDepth)
        Me.XtraScrollableControl69.Controls.Add(Me.LabelControl103)
        Me.XtraScrollableControl69.Controls.Add(Me.LabelControl104)
        Me.XtraScrollableControl69.Controls.Add(Me.cmbCfWaistDepth)
        Me.XtraScrollableControl69.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl69.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl69.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl69.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl69.Name = "XtraScrollableControl69"
        Me.XtraScrollableControl69.Size = New System.Drawing.Size(228, 77)
        Me.XtraScrollableControl69.TabIndex = 0
        '
        'cmbCbWaistDepth
        '
        Me.cmbCbWaistDepth.Enabled = False
        Me.cmbCbWaistDepth.Location = New System.Drawing.Point(146, 38)
        Me.cmbCbWaistDepth.Name = "cmbCbWaistDepth"
        Me.cmbCbWaistDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCbWaistDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbCbWaistDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCbWaistDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCbWaistDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbWaistDepth.Properties.DropDownRows = 15
        Me.cmbCbWaistDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbWaistDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbWaistDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCbWaistDepth.TabIndex = 30
        '
        'LabelControl103
        '
        Me.LabelControl103.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl103.Appearance.Options.UseFont = True
        Me.LabelControl103.Location = New System.Drawing.Point(8, 41)
        Me.LabelControl103.Name = "LabelControl103"
        Me.LabelControl103.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl103.TabIndex = 24
        Me.LabelControl103.Text = "Cb/Waist Depth:"
        '
        'LabelControl104
        '
        Me.LabelControl104.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl104.Appearance.Options.UseFont = True
        Me.LabelControl104.Location = New System.Drawing.Point(8, 15)
        Me.LabelControl104.Name = "LabelControl104"
        Me.LabelControl104.Size = New System.Drawing.Size(107, 16)
        Me.LabelControl104.TabIndex = 23
        Me.LabelControl104.Text = "Cf/Waist Depth:"
        '
        'cmbCfWaistDepth
        '
        Me.cmbCfWaistDepth.Enabled = False
        Me.cmbCfWaistDepth.Location = New System.Drawing.Point(146, 12)
        Me.cmbCfWaistDepth.Name = "cmbCfWaistDepth"
        Me.cmbCfWaistDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCfWaistDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbCfWaistDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCfWaistDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCfWaistDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfWaistDepth.Properties.DropDownRows = 15
        Me.cmbCfWaistDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfWaistDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfWaistDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCfWaistDepth.TabIndex = 22
        '
        'GroupControl44
        '
        Me.GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl44.Appearance.Options.UseBackColor = True
        Me.GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl44.AppearanceCaption.Options.UseFont = True
        Me.GroupControl44.Controls.Add(Me.XtraScrollableControl43)
        Me.GroupControl44.Location = New System.Drawing.Point(19, 149)
        Me.GroupControl44.Name = "GroupControl44"
        Me.GroupControl44.Size = New System.Drawing.Size(232, 125)
        Me.GroupControl44.TabIndex = 13
        Me.GroupControl44.Text = "Ease Settings"
        '
        'XtraScrollableControl43
        '
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.cmbHipEase)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbWaistEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl68)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl69)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl70)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbChestEase)
        Me.XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl43.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl43.Name = "XtraScrollableControl43"
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(228, 100)
        Me.XtraScrollableControl43.TabIndex = 0
        '
        'cmbHipEase
        '
        Me.cmbHipEase.Location = New System.Drawing.Point(146, 54)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipEase.Properties.Appearance.Options.UseFont = True
        Me.cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipEase.Properties.DropDownRows = 15
        Me.cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbHipEase.TabIndex = 31
        '
        'cmbWaistEase
        '
        Me.cmbWaistEase.Location = New System.Drawing.Point(146, 29)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWaistEase.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistEase.Properties.DropDownRows = 15
        Me.cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbWaistEase.TabIndex = 30
        '
        'LabelControl68
        '
        Me.LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl68.Appearance.Options.UseFont = True
        Me.LabelControl68.Location = New System.Drawing.Point(16, 63)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(62, 16)
        Me.LabelControl68.TabIndex = 25
        Me.LabelControl68.Text = "Hip Ease:"
        '
        'LabelControl69
        '
        Me.LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl69.Appearance.Options.UseFont = True
        Me.LabelControl69.Location = New System.Drawing.Point(15, 38)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl69.TabIndex = 24
        Me.LabelControl69.Text = "Waist Ease:"
        '
        'LabelControl70
        '
        Me.LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl70.Appearance.Options.UseFont = True
        Me.LabelControl70.Location = New System.Drawing.Point(15, 12)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl70.TabIndex = 23
        Me.LabelControl70.Text = "Chest Ease:"
        '
        'cmbChestEase
        '
        Me.cmbChestEase.Location = New System.Drawing.Point(146, 3)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChestEase.Properties.Appearance.Options.UseFont = True
        Me.cmbChestEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbChestEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChestEase.Properties.DropDownRows = 15
        Me.cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbChestEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbChestEase.TabIndex = 22
        '
        'GroupControl43
        '
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl43.Location = New System.Drawing.Point(19, 21)
        Me.GroupControl43.Name = "GroupControl43"
        Me.GroupControl43.Size = New System.Drawing.Size(232, 121)
        Me.GroupControl43.TabIndex = 12
        Me.GroupControl43.Text = "Allowances"
        '
        'XtraScrollableControl42
        '
        Me.XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl42.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl42.Controls.Add(Me.cmbHem)
        Me.XtraScrollableControl42.Controls.Add(Me.cmbFacings)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl65)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl66)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl67)
        Me.XtraScrollableControl42.Controls.Add(Me.cmbSeams)
        Me.XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl42.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl42.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl42.Name = "XtraScrollableControl42"
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(228, 96)
        Me.XtraScrollableControl42.TabIndex = 0
        '
        'cmbHem
        '
        Me.cmbHem.Location = New System.Drawing.Point(146, 57)
        Me.cmbHem.Name = "cmbHem"
        Me.cmbHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHem.Properties.Appearance.Options.UseFont = True
        Me.cmbHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHem.Properties.DropDownRows = 15
        Me.cmbHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHem.Size = New System.Drawing.Size(63, 22)
        Me.cmbHem.TabIndex = 31
        '
        'cmbFacings
        '
        Me.cmbFacings.Location = New System.Drawing.Point(146, 32)
        Me.cmbFacings.Name = "cmbFacings"
        Me.cmbFacings.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFacings.Properties.Appearance.Options.UseFont = True
        Me.cmbFacings.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFacings.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFacings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFacings.Properties.DropDownRows = 15
        Me.cmbFacings.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFacings.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFacings.Size = New System.Drawing.Size(63, 22)
        Me.cmbFacings.TabIndex = 30
        '
        'LabelControl65
        '
        Me.LabelControl65.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl65.Appearance.Options.UseFont = True
        Me.LabelControl65.Location = New System.Drawing.Point(16, 60)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl65.TabIndex = 25
        Me.LabelControl65.Text = "Hems:"
        '
        'LabelControl66
        '
        Me.LabelControl66.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl66.Appearance.Options.UseFont = True
        Me.LabelControl66.Location = New System.Drawing.Point(15, 35)
        Me.LabelControl66.Name = "LabelControl66"
        Me.LabelControl66.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl66.TabIndex = 24
        Me.LabelControl66.Text = "Facings:"
        '
        'LabelControl67
        '
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(15, 9)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(49, 16)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        '
        'cmbSeams
        '
        Me.cmbSeams.Location = New System.Drawing.Point(146, 6)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSeams.Properties.Appearance.Options.UseFont = True
        Me.cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.DropDownRows = 15
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(63, 22)
        Me.cmbSeams.TabIndex = 22
        '
        'GroupControl46
        '
        Me.GroupControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl46.Appearance.Options.UseBackColor = True
        Me.GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl46.AppearanceCaption.Options.UseFont = True
        Me.GroupControl46.Controls.Add(Me.XtraScrollableControl45)
        Me.GroupControl46.Location = New System.Drawing.Point(269, 24)
        Me.GroupControl46.Name = "GroupControl46"
        Me.GroupControl46.Size = New System.Drawing.Size(224, 430)
        Me.GroupControl46.TabIndex = 11
        Me.GroupControl46.Text = "Settings"
        '
        'XtraScrollableControl45
        '
        Me.XtraScrollableControl45.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl45.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl45.Controls.Add(Me.cmbZipperType)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl27)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl95)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbLength)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl76)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderHeight)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl81)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl90)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl75)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl77)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbBlousing)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbSideArmPoint)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbRaiseWaist)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl93)
        Me.XtraScrollableControl45.Controls.Add(Me.lblRaise)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderLength)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbButton)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbArmhole)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl80)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl61)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl82)
        Me.XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl45.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl45.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl45.Name = "XtraScrollableControl45"
        Me.XtraScrollableControl45.Size = New System.Drawing.Size(220, 405)
        Me.XtraScrollableControl45.TabIndex = 0
        '
        'cmbZipperType
        '
        Me.cmbZipperType.EditValue = "Centered"
        Me.cmbZipperType.Location = New System.Drawing.Point(37, 361)
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.cmbZipperType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZipperType.Properties.Appearance.Options.UseFont = True
        Me.cmbZipperType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbZipperType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbZipperType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZipperType.Properties.DropDownRows = 15
        Me.cmbZipperType.Properties.Items.AddRange(New Object() {"Centered", "Lapped", "Invisible", "Separating"})
        Me.cmbZipperType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbZipperType.Size = New System.Drawing.Size(165, 22)
        Me.cmbZipperType.TabIndex = 150
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(16, 333)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl27.TabIndex = 149
        Me.LabelControl27.Text = "Zipper Type:"
        '
        'LabelControl95
        '
        Me.LabelControl95.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl95.Appearance.Options.UseFont = True
        Me.LabelControl95.Location = New System.Drawing.Point(16, 13)
        Me.LabelControl95.Name = "LabelControl95"
        Me.LabelControl95.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl95.TabIndex = 141
        Me.LabelControl95.Text = "Dress Length:"
        '
        'cmbLength
        '
        Me.cmbLength.Enabled = False
        Me.cmbLength.Location = New System.Drawing.Point(139, 10)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLength.Properties.Appearance.Options.UseFont = True
        Me.cmbLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLength.Properties.DropDownRows = 15
        Me.cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbLength.TabIndex = 140
        '
        'LabelControl88
        '
        Me.LabelControl88.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl88.Appearance.Options.UseBackColor = True
        Me.LabelControl88.Appearance.Options.UseFont = True
        Me.LabelControl88.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl88.Location = New System.Drawing.Point(35, 281)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(134, 2)
        Me.LabelControl88.TabIndex = 137
        '
        'LabelControl76
        '
        Me.LabelControl76.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl76.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl76.Appearance.Options.UseBackColor = True
        Me.LabelControl76.Appearance.Options.UseFont = True
        Me.LabelControl76.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl76.Location = New System.Drawing.Point(36, 201)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Size = New System.Drawing.Size(134, 2)
        Me.LabelControl76.TabIndex = 136
        '
        'cmbShoulderHeight
        '
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(139, 165)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.DropDownRows = 15
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbShoulderHeight.TabIndex = 135
        '
        'LabelControl81
        '
        Me.LabelControl81.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl81.Appearance.Options.UseFont = True
        Me.LabelControl81.Location = New System.Drawing.Point(17, 168)
        Me.LabelControl81.Name = "LabelControl81"
        Me.LabelControl81.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl81.TabIndex = 134
        Me.LabelControl81.Text = "Shoulder Height:"
        '
        'LabelControl90
        '
        Me.LabelControl90.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl90.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl90.Appearance.Options.UseBackColor = True
        Me.LabelControl90.Appearance.Options.UseFont = True
        Me.LabelControl90.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl90.Location = New System.Drawing.Point(30, 47)
        Me.LabelControl90.Name = "LabelControl90"
        Me.LabelControl90.Size = New System.Drawing.Size(134, 2)
        Me.LabelControl90.TabIndex = 110
        '
        'LabelControl75
        '
        Me.LabelControl75.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl75.Appearance.Options.UseBackColor = True
        Me.LabelControl75.Appearance.Options.UseFont = True
        Me.LabelControl75.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl75.Location = New System.Drawing.Point(35, 123)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(134, 2)
        Me.LabelControl75.TabIndex = 110
        '
        'LabelControl77
        '
        Me.LabelControl77.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl77.Appearance.Options.UseFont = True
        Me.LabelControl77.Location = New System.Drawing.Point(17, 90)
        Me.LabelControl77.Name = "LabelControl77"
        Me.LabelControl77.Size = New System.Drawing.Size(108, 16)
        Me.LabelControl77.TabIndex = 23
        Me.LabelControl77.Text = "Sideseam Move:"
        '
        'cmbBlousing
        '
        Me.cmbBlousing.Location = New System.Drawing.Point(140, 216)
        Me.cmbBlousing.Name = "cmbBlousing"
        Me.cmbBlousing.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBlousing.Properties.Appearance.Options.UseFont = True
        Me.cmbBlousing.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBlousing.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBlousing.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBlousing.Properties.DropDownRows = 15
        Me.cmbBlousing.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBlousing.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBlousing.Size = New System.Drawing.Size(63, 22)
        Me.cmbBlousing.TabIndex = 41
        '
        'cmbSideArmPoint
        '
        Me.cmbSideArmPoint.Location = New System.Drawing.Point(139, 87)
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideArmPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideArmPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideArmPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideArmPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSideArmPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideArmPoint.Properties.DropDownRows = 15
        Me.cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideArmPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideArmPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideArmPoint.TabIndex = 22
    End Sub

End Class
