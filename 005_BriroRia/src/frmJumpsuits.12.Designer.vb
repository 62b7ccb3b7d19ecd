Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        Me.seFArmLeftRight.Name = "seFArmLeftRight"
        Me.seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFArmLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seFArmLeftRight.TabIndex = 132
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.Location = New System.Drawing.Point(126, 7)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl36.TabIndex = 31
        Me.LabelControl36.Text = "Left/Right"
        Me.btnBArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBArmReset.Appearance.Options.UseBackColor = True
        Me.btnBArmReset.Appearance.Options.UseFont = True
        Me.btnBArmReset.AutoSize = True
        Me.btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBArmReset.Location = New System.Drawing.Point(191, 57)
        Me.btnBArmReset.Name = "btnBArmReset"
        Me.btnBArmReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBArmReset.TabIndex = 47
        Me.btnFArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFArmReset.Appearance.Options.UseBackColor = True
        Me.btnFArmReset.Appearance.Options.UseFont = True
        Me.btnFArmReset.AutoSize = True
        Me.btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFArmReset.Location = New System.Drawing.Point(191, 29)
        Me.btnFArmReset.Name = "btnFArmReset"
        Me.btnFArmReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFArmReset.TabIndex = 47
        Me.LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl91.Appearance.Options.UseFont = True
        Me.LabelControl91.Location = New System.Drawing.Point(62, 7)
        Me.LabelControl91.Name = "LabelControl91"
        Me.LabelControl91.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl91.TabIndex = 31
        Me.LabelControl91.Text = "Up/Down"
        Me.LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl92.Appearance.Options.UseFont = True
        Me.LabelControl92.Location = New System.Drawing.Point(14, 36)
        Me.LabelControl92.Name = "LabelControl92"
        Me.LabelControl92.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl92.TabIndex = 31
        Me.LabelControl92.Text = "Front:"
        Me.LabelControl93.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl93.Appearance.Options.UseFont = True
        Me.LabelControl93.Location = New System.Drawing.Point(14, 61)
        Me.LabelControl93.Name = "LabelControl93"
        Me.LabelControl93.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl93.TabIndex = 30
        Me.LabelControl93.Text = "Back:"
        Me.seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBArmUpDown.Location = New System.Drawing.Point(62, 59)
        Me.seBArmUpDown.Name = "seBArmUpDown"
        Me.seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBArmUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seBArmUpDown.TabIndex = 132
        Me.seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFArmUpDown.Location = New System.Drawing.Point(62, 31)
        Me.seFArmUpDown.Name = "seFArmUpDown"
        Me.seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seFArmUpDown.TabIndex = 132
        Me.GroupControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl21.Appearance.Options.UseBackColor = True
        Me.GroupControl21.Appearance.Options.UseFont = True
        Me.GroupControl21.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl21.AppearanceCaption.Options.UseFont = True
        Me.GroupControl21.Controls.Add(Me.XtraScrollableControl61)
        Me.GroupControl21.Location = New System.Drawing.Point(515, 275)
        Me.GroupControl21.Name = "GroupControl21"
        Me.GroupControl21.Size = New System.Drawing.Size(230, 74)
        Me.GroupControl21.TabIndex = 134
        Me.GroupControl21.Text = "Leotard Crotch Width"
        Me.XtraScrollableControl61.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl61.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl61.Controls.Add(Me.cmbCrotchWidth)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl75)
        Me.XtraScrollableControl61.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl61.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl61.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl61.Name = "XtraScrollableControl61"
        Me.XtraScrollableControl61.Size = New System.Drawing.Size(226, 49)
        Me.XtraScrollableControl61.TabIndex = 0
        Me.cmbCrotchWidth.Enabled = False
        Me.cmbCrotchWidth.Location = New System.Drawing.Point(121, 10)
        Me.cmbCrotchWidth.Name = "cmbCrotchWidth"
        Me.cmbCrotchWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCrotchWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCrotchWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCrotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCrotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchWidth.Properties.DropDownRows = 15
        Me.cmbCrotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCrotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchWidth.Size = New System.Drawing.Size(84, 22)
        Me.cmbCrotchWidth.TabIndex = 45
        Me.LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl75.Appearance.Options.UseFont = True
        Me.LabelControl75.Location = New System.Drawing.Point(14, 13)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl75.TabIndex = 44
        Me.LabelControl75.Text = "Crotch Width:"
        Me.GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl13.Appearance.Options.UseBackColor = True
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.XtraScrollableControl22)
        Me.GroupControl13.Location = New System.Drawing.Point(515, 363)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(228, 80)
        Me.GroupControl13.TabIndex = 133
        Me.GroupControl13.Text = "Stretch Type"
        Me.XtraScrollableControl22.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl22.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl22.Controls.Add(Me.cmbStretch)
        Me.XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl22.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl22.Name = "XtraScrollableControl22"
        Me.XtraScrollableControl22.Size = New System.Drawing.Size(224, 55)
        Me.XtraScrollableControl22.TabIndex = 0
        Me.cmbStretch.Location = New System.Drawing.Point(15, 12)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.DropDownRows = 15
        Me.cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStretch.Size = New System.Drawing.Size(190, 22)
        Me.cmbStretch.TabIndex = 34
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(626, 474)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(82, 40)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.TabIndex = 130
        Me.picBack.TabStop = False
        Me.picBack.Visible = False
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(537, 473)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(80, 40)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 129
        Me.picFront.TabStop = False
        Me.picFront.Visible = False
        Me.picStylePicFront.Location = New System.Drawing.Point(538, 523)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(80, 44)
        Me.picStylePicFront.TabIndex = 127
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        Me.picStylePicBack.Location = New System.Drawing.Point(626, 523)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(82, 44)
        Me.picStylePicBack.TabIndex = 128
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        Me.GroupControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl47.Appearance.Options.UseBackColor = True
        Me.GroupControl47.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl47.AppearanceCaption.Options.UseFont = True
        Me.GroupControl47.Controls.Add(Me.XtraScrollableControl46)
        Me.GroupControl47.Location = New System.Drawing.Point(263, 406)
        Me.GroupControl47.Name = "GroupControl47"
        Me.GroupControl47.Size = New System.Drawing.Size(229, 123)
        Me.GroupControl47.TabIndex = 14
        Me.GroupControl47.Text = "Yoke Depth"
        Me.XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl46.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl46.Controls.Add(Me.cmbBYokeDepth)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbYokeGathers)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl40)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl44)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl56)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbFYokeDepth)
        Me.XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl46.Name = "XtraScrollableControl46"
        Me.XtraScrollableControl46.Size = New System.Drawing.Size(225, 98)
        Me.XtraScrollableControl46.TabIndex = 0
        Me.cmbBYokeDepth.Location = New System.Drawing.Point(139, 35)
        Me.cmbBYokeDepth.Name = "cmbBYokeDepth"
        Me.cmbBYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBYokeDepth.Properties.DropDownRows = 15
        Me.cmbBYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBYokeDepth.Size = New System.Drawing.Size(71, 22)
        Me.cmbBYokeDepth.TabIndex = 30
        Me.cmbYokeGathers.Enabled = False
        Me.cmbYokeGathers.Location = New System.Drawing.Point(139, 63)
        Me.cmbYokeGathers.Name = "cmbYokeGathers"
        Me.cmbYokeGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYokeGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbYokeGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbYokeGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbYokeGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYokeGathers.Properties.DropDownRows = 15
        Me.cmbYokeGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbYokeGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYokeGathers.Size = New System.Drawing.Size(71, 22)
        Me.cmbYokeGathers.TabIndex = 132
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl40.Appearance.Options.UseFont = True
        Me.LabelControl40.Location = New System.Drawing.Point(14, 68)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(94, 16)
        Me.LabelControl40.TabIndex = 131
        Me.LabelControl40.Text = "Yoke Gathers:"
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl44.Appearance.Options.UseFont = True
        Me.LabelControl44.Location = New System.Drawing.Point(15, 41)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl44.TabIndex = 24
        Me.LabelControl44.Text = "Back Yoke:"
        Me.LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl56.Appearance.Options.UseFont = True
        Me.LabelControl56.Location = New System.Drawing.Point(15, 13)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl56.TabIndex = 23
        Me.LabelControl56.Text = "Front Yoke:"
        Me.cmbFYokeDepth.Location = New System.Drawing.Point(139, 7)
        Me.cmbFYokeDepth.Name = "cmbFYokeDepth"
        Me.cmbFYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFYokeDepth.Properties.DropDownRows = 15
        Me.cmbFYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFYokeDepth.Size = New System.Drawing.Size(71, 22)
        Me.cmbFYokeDepth.TabIndex = 22
        Me.GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl44.Appearance.Options.UseBackColor = True
        Me.GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl44.AppearanceCaption.Options.UseFont = True
        Me.GroupControl44.Controls.Add(Me.XtraScrollableControl43)
        Me.GroupControl44.Location = New System.Drawing.Point(14, 143)
        Me.GroupControl44.Name = "GroupControl44"
        Me.GroupControl44.Size = New System.Drawing.Size(227, 152)
        Me.GroupControl44.TabIndex = 13
        Me.GroupControl44.Text = "Ease Settings"
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.cmbCrotchEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl63)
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
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(223, 127)
        Me.XtraScrollableControl43.TabIndex = 0
        Me.cmbCrotchEase.Location = New System.Drawing.Point(145, 89)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCrotchEase.Properties.Appearance.Options.UseFont = True
        Me.cmbCrotchEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCrotchEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCrotchEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchEase.Properties.DropDownRows = 15
        Me.cmbCrotchEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCrotchEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbCrotchEase.TabIndex = 33
        Me.LabelControl63.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl63.Appearance.Options.UseFont = True
        Me.LabelControl63.Location = New System.Drawing.Point(16, 92)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(86, 16)
        Me.LabelControl63.TabIndex = 32
        Me.LabelControl63.Text = "Crotch Ease:"
        Me.cmbHipEase.Location = New System.Drawing.Point(145, 63)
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
        Me.cmbWaistEase.Location = New System.Drawing.Point(145, 38)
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
        Me.LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl68.Appearance.Options.UseFont = True
        Me.LabelControl68.Location = New System.Drawing.Point(16, 66)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(62, 16)
        Me.LabelControl68.TabIndex = 25
        Me.LabelControl68.Text = "Hip Ease:"
        Me.LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl69.Appearance.Options.UseFont = True
        Me.LabelControl69.Location = New System.Drawing.Point(15, 41)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl69.TabIndex = 24
        Me.LabelControl69.Text = "Waist Ease:"
        Me.LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl70.Appearance.Options.UseFont = True
        Me.LabelControl70.Location = New System.Drawing.Point(15, 15)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl70.TabIndex = 23
        Me.LabelControl70.Text = "Chest Ease:"
        Me.cmbChestEase.Location = New System.Drawing.Point(145, 12)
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
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl43.Location = New System.Drawing.Point(14, 11)
        Me.GroupControl43.Name = "GroupControl43"
        Me.GroupControl43.Size = New System.Drawing.Size(227, 126)
        Me.GroupControl43.TabIndex = 12
        Me.GroupControl43.Text = "Allowances"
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
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(223, 101)
        Me.XtraScrollableControl42.TabIndex = 0
        Me.cmbHem.Location = New System.Drawing.Point(145, 62)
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
        Me.cmbFacings.Location = New System.Drawing.Point(145, 37)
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
        Me.LabelControl65.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl65.Appearance.Options.UseFont = True
        Me.LabelControl65.Location = New System.Drawing.Point(15, 68)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl65.TabIndex = 25
        Me.LabelControl65.Text = "Hems:"
        Me.LabelControl66.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl66.Appearance.Options.UseFont = True
        Me.LabelControl66.Location = New System.Drawing.Point(14, 43)
        Me.LabelControl66.Name = "LabelControl66"
        Me.LabelControl66.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl66.TabIndex = 24
        Me.LabelControl66.Text = "Facings:"
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(14, 17)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(49, 16)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        Me.cmbSeams.Location = New System.Drawing.Point(145, 11)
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
        Me.GroupControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl46.Appearance.Options.UseBackColor = True
        Me.GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl46.AppearanceCaption.Options.UseFont = True
        Me.GroupControl46.Controls.Add(Me.XtraScrollableControl45)
        Me.GroupControl46.Location = New System.Drawing.Point(263, 11)
        Me.GroupControl46.Name = "GroupControl46"
        Me.GroupControl46.Size = New System.Drawing.Size(229, 381)
        Me.GroupControl46.TabIndex = 11
        Me.GroupControl46.Text = "Settings"
        Me.XtraScrollableControl45.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl45.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl45.Controls.Add(Me.cmbZipperType)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl27)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderHeight)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl81)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl87)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl85)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbBlousing)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderLength)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl77)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbSideArmPoint)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbButton)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbArmhole)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbRaiseWaist)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl78)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl80)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl61)
        Me.XtraScrollableControl45.Controls.Add(Me.lblRaise)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl82)
        Me.XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl45.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl45.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl45.Name = "XtraScrollableControl45"
        Me.XtraScrollableControl45.Size = New System.Drawing.Size(225, 356)
        Me.XtraScrollableControl45.TabIndex = 0
        Me.cmbZipperType.EditValue = "Centered"
        Me.cmbZipperType.Location = New System.Drawing.Point(44, 320)
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.cmbZipperType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZipperType.Properties.Appearance.Options.UseFont = True
        Me.cmbZipperType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbZipperType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbZipperType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZipperType.Properties.DropDownRows = 15
        Me.cmbZipperType.Properties.Items.AddRange(New Object() {"Centered", "Lapped", "Invisible", "Separating"})
        Me.cmbZipperType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbZipperType.Size = New System.Drawing.Size(166, 22)
        Me.cmbZipperType.TabIndex = 150
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(13, 292)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl27.TabIndex = 149
        Me.LabelControl27.Text = "Zipper Type:"
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(139, 116)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.DropDownRows = 15
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(71, 22)
        Me.cmbShoulderHeight.TabIndex = 138
        Me.LabelControl81.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl81.Appearance.Options.UseFont = True
        Me.LabelControl81.Location = New System.Drawing.Point(15, 119)
        Me.LabelControl81.Name = "LabelControl81"
        Me.LabelControl81.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl81.TabIndex = 137
        Me.LabelControl81.Text = "Shoulder Height:"
        Me.LabelControl87.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseBackColor = True
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl87.Location = New System.Drawing.Point(27, 237)
        Me.LabelControl87.Name = "LabelControl87"
    End Sub
End Class
