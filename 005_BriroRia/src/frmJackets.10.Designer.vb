Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl70.Appearance.Options.UseFont = True
        LabelControl70.Location = New System.Drawing.Point(19, 13)
        LabelControl70.Name = "LabelControl70"
        LabelControl70.Size = New System.Drawing.Size(80, 16)
        LabelControl70.TabIndex = 23
        LabelControl70.Text = "Chest Ease:"
        cmbChestEase.Location = New System.Drawing.Point(151, 10)
        cmbChestEase.Name = "cmbChestEase"
        cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbChestEase.Properties.Appearance.Options.UseFont = True
        cmbChestEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbChestEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbChestEase.Properties.DropDownRows = 15
        cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbChestEase.Size = New System.Drawing.Size(63, 22)
        cmbChestEase.TabIndex = 22
        GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        GroupControl43.Appearance.Options.UseBackColor = True
        GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl43.AppearanceCaption.Options.UseFont = True
        GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        GroupControl43.Location = New System.Drawing.Point(21, 18)
        GroupControl43.Name = "GroupControl43"
        GroupControl43.Size = New System.Drawing.Size(231, 115)
        GroupControl43.TabIndex = 12
        GroupControl43.Text = "Allowances"
        XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl42.Appearance.Options.UseBackColor = True
        XtraScrollableControl42.Controls.Add(cmbHem)
        XtraScrollableControl42.Controls.Add(cmbFacings)
        XtraScrollableControl42.Controls.Add(LabelControl65)
        XtraScrollableControl42.Controls.Add(LabelControl66)
        XtraScrollableControl42.Controls.Add(LabelControl67)
        XtraScrollableControl42.Controls.Add(cmbSeams)
        XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl42.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl42.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl42.Name = "XtraScrollableControl42"
        XtraScrollableControl42.Size = New System.Drawing.Size(227, 90)
        XtraScrollableControl42.TabIndex = 0
        cmbHem.Location = New System.Drawing.Point(151, 57)
        cmbHem.Name = "cmbHem"
        cmbHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHem.Properties.Appearance.Options.UseFont = True
        cmbHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHem.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHem.Properties.DropDownRows = 15
        cmbHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHem.Size = New System.Drawing.Size(63, 22)
        cmbHem.TabIndex = 31
        cmbFacings.Location = New System.Drawing.Point(151, 32)
        cmbFacings.Name = "cmbFacings"
        cmbFacings.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFacings.Properties.Appearance.Options.UseFont = True
        cmbFacings.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFacings.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFacings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFacings.Properties.DropDownRows = 15
        cmbFacings.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFacings.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFacings.Size = New System.Drawing.Size(63, 22)
        cmbFacings.TabIndex = 30
        LabelControl65.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl65.Appearance.Options.UseFont = True
        LabelControl65.Location = New System.Drawing.Point(20, 60)
        LabelControl65.Name = "LabelControl65"
        LabelControl65.Size = New System.Drawing.Size(41, 16)
        LabelControl65.TabIndex = 25
        LabelControl65.Text = "Hems:"
        LabelControl66.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl66.Appearance.Options.UseFont = True
        LabelControl66.Location = New System.Drawing.Point(19, 35)
        LabelControl66.Name = "LabelControl66"
        LabelControl66.Size = New System.Drawing.Size(56, 16)
        LabelControl66.TabIndex = 24
        LabelControl66.Text = "Facings:"
        LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl67.Appearance.Options.UseFont = True
        LabelControl67.Location = New System.Drawing.Point(19, 9)
        LabelControl67.Name = "LabelControl67"
        LabelControl67.Size = New System.Drawing.Size(49, 16)
        LabelControl67.TabIndex = 23
        LabelControl67.Text = "Seams:"
        cmbSeams.Location = New System.Drawing.Point(151, 6)
        cmbSeams.Name = "cmbSeams"
        cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSeams.Properties.Appearance.Options.UseFont = True
        cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSeams.Properties.DropDownRows = 15
        cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSeams.Size = New System.Drawing.Size(63, 22)
        cmbSeams.TabIndex = 22
        GroupControl46.Appearance.BackColor = System.Drawing.Color.White
        GroupControl46.Appearance.Options.UseBackColor = True
        GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl46.AppearanceCaption.Options.UseFont = True
        GroupControl46.Controls.Add(Me.XtraScrollableControl45)
        GroupControl46.Location = New System.Drawing.Point(270, 18)
        GroupControl46.Name = "GroupControl46"
        GroupControl46.Size = New System.Drawing.Size(231, 512)
        GroupControl46.TabIndex = 11
        GroupControl46.Text = "Settings"
        XtraScrollableControl45.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl45.Appearance.Options.UseBackColor = True
        XtraScrollableControl45.Controls.Add(cmbZipperType)
        XtraScrollableControl45.Controls.Add(LabelControl27)
        XtraScrollableControl45.Controls.Add(cmbShoulderHeight)
        XtraScrollableControl45.Controls.Add(LabelControl81)
        XtraScrollableControl45.Controls.Add(LabelControl73)
        XtraScrollableControl45.Controls.Add(LabelControl72)
        XtraScrollableControl45.Controls.Add(LabelControl75)
        XtraScrollableControl45.Controls.Add(LabelControl39)
        XtraScrollableControl45.Controls.Add(LabelControl71)
        XtraScrollableControl45.Controls.Add(LabelControl77)
        XtraScrollableControl45.Controls.Add(cmbCfExtension)
        XtraScrollableControl45.Controls.Add(cmbSideArmPoint)
        XtraScrollableControl45.Controls.Add(cmbHipDepth)
        XtraScrollableControl45.Controls.Add(cmbShoulderLength)
        XtraScrollableControl45.Controls.Add(cmbButton)
        XtraScrollableControl45.Controls.Add(cmbArmhole)
        XtraScrollableControl45.Controls.Add(cmbCbExtension)
        XtraScrollableControl45.Controls.Add(cmbFlare)
        XtraScrollableControl45.Controls.Add(LabelControl78)
        XtraScrollableControl45.Controls.Add(LabelControl79)
        XtraScrollableControl45.Controls.Add(LabelControl80)
        XtraScrollableControl45.Controls.Add(LabelControl61)
        XtraScrollableControl45.Controls.Add(LabelControl42)
        XtraScrollableControl45.Controls.Add(LabelControl82)
        XtraScrollableControl45.Controls.Add(LabelControl83)
        XtraScrollableControl45.Controls.Add(LabelControl84)
        XtraScrollableControl45.Controls.Add(cmbLength)
        XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl45.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl45.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl45.Name = "XtraScrollableControl45"
        XtraScrollableControl45.Size = New System.Drawing.Size(227, 487)
        XtraScrollableControl45.TabIndex = 0
        cmbZipperType.EditValue = "Centered"
        cmbZipperType.Location = New System.Drawing.Point(44, 439)
        cmbZipperType.Name = "cmbZipperType"
        cmbZipperType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbZipperType.Properties.Appearance.Options.UseFont = True
        cmbZipperType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbZipperType.Properties.AppearanceDropDown.Options.UseFont = True
        cmbZipperType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbZipperType.Properties.DropDownRows = 15
        cmbZipperType.Properties.Items.AddRange(New Object() {"Centered", "Lapped", "Invisible", "Separating"})
        cmbZipperType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbZipperType.Size = New System.Drawing.Size(164, 22)
        cmbZipperType.TabIndex = 150
        LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl27.Appearance.Options.UseFont = True
        LabelControl27.Location = New System.Drawing.Point(17, 413)
        LabelControl27.Name = "LabelControl27"
        LabelControl27.Size = New System.Drawing.Size(85, 16)
        LabelControl27.TabIndex = 149
        LabelControl27.Text = "Zipper Type:"
        cmbShoulderHeight.Location = New System.Drawing.Point(142, 189)
        cmbShoulderHeight.Name = "cmbShoulderHeight"
        cmbShoulderHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
        cmbShoulderHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbShoulderHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderHeight.Properties.DropDownRows = 15
        cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderHeight.Size = New System.Drawing.Size(64, 22)
        cmbShoulderHeight.TabIndex = 136
        LabelControl81.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl81.Appearance.Options.UseFont = True
        LabelControl81.Location = New System.Drawing.Point(18, 192)
        LabelControl81.Name = "LabelControl81"
        LabelControl81.Size = New System.Drawing.Size(110, 16)
        LabelControl81.TabIndex = 135
        LabelControl81.Text = "Shoulder Height:"
        LabelControl73.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl73.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl73.Appearance.Options.UseBackColor = True
        LabelControl73.Appearance.Options.UseFont = True
        LabelControl73.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl73.Location = New System.Drawing.Point(31, 356)
        LabelControl73.Name = "LabelControl73"
        LabelControl73.Size = New System.Drawing.Size(134, 2)
        LabelControl73.TabIndex = 111
        LabelControl72.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl72.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl72.Appearance.Options.UseBackColor = True
        LabelControl72.Appearance.Options.UseFont = True
        LabelControl72.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl72.Location = New System.Drawing.Point(31, 278)
        LabelControl72.Name = "LabelControl72"
        LabelControl72.Size = New System.Drawing.Size(134, 2)
        LabelControl72.TabIndex = 110
        LabelControl75.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl75.Appearance.Options.UseBackColor = True
        LabelControl75.Appearance.Options.UseFont = True
        LabelControl75.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl75.Location = New System.Drawing.Point(31, 226)
        LabelControl75.Name = "LabelControl75"
        LabelControl75.Size = New System.Drawing.Size(134, 2)
        LabelControl75.TabIndex = 109
        LabelControl39.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl39.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl39.Appearance.Options.UseBackColor = True
        LabelControl39.Appearance.Options.UseFont = True
        LabelControl39.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl39.Location = New System.Drawing.Point(31, 150)
        LabelControl39.Name = "LabelControl39"
        LabelControl39.Size = New System.Drawing.Size(134, 2)
        LabelControl39.TabIndex = 109
        LabelControl71.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl71.Appearance.Options.UseBackColor = True
        LabelControl71.Appearance.Options.UseFont = True
        LabelControl71.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl71.Location = New System.Drawing.Point(31, 70)
        LabelControl71.Name = "LabelControl71"
        LabelControl71.Size = New System.Drawing.Size(134, 2)
        LabelControl71.TabIndex = 109
        LabelControl77.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl77.Appearance.Options.UseFont = True
        LabelControl77.Location = New System.Drawing.Point(18, 116)
        LabelControl77.Name = "LabelControl77"
        LabelControl77.Size = New System.Drawing.Size(108, 16)
        LabelControl77.TabIndex = 23
        LabelControl77.Text = "Sideseam Move:"
        cmbCfExtension.Location = New System.Drawing.Point(142, 293)
        cmbCfExtension.Name = "cmbCfExtension"
        cmbCfExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCfExtension.Properties.Appearance.Options.UseFont = True
        cmbCfExtension.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCfExtension.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCfExtension.Properties.DropDownRows = 15
        cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCfExtension.Size = New System.Drawing.Size(63, 22)
        cmbCfExtension.TabIndex = 35
        cmbSideArmPoint.Location = New System.Drawing.Point(142, 113)
        cmbSideArmPoint.Name = "cmbSideArmPoint"
        cmbSideArmPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSideArmPoint.Properties.Appearance.Options.UseFont = True
        cmbSideArmPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSideArmPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSideArmPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSideArmPoint.Properties.DropDownRows = 15
        cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSideArmPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSideArmPoint.Size = New System.Drawing.Size(63, 22)
        cmbSideArmPoint.TabIndex = 22
        cmbHipDepth.Location = New System.Drawing.Point(142, 240)
        cmbHipDepth.Name = "cmbHipDepth"
        cmbHipDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHipDepth.Properties.Appearance.Options.UseFont = True
        cmbHipDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHipDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipDepth.Properties.DropDownRows = 15
        cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHipDepth.Size = New System.Drawing.Size(63, 22)
        cmbHipDepth.TabIndex = 34
        cmbShoulderLength.Location = New System.Drawing.Point(142, 163)
        cmbShoulderLength.Name = "cmbShoulderLength"
        cmbShoulderLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbShoulderLength.Properties.Appearance.Options.UseFont = True
        cmbShoulderLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbShoulderLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderLength.Properties.DropDownRows = 15
        cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderLength.Size = New System.Drawing.Size(63, 22)
        cmbShoulderLength.TabIndex = 33
        cmbButton.Location = New System.Drawing.Point(142, 373)
        cmbButton.Name = "cmbButton"
        cmbButton.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbButton.Properties.Appearance.Options.UseFont = True
        cmbButton.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbButton.Properties.AppearanceDropDown.Options.UseFont = True
        cmbButton.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbButton.Properties.DropDownRows = 15
        cmbButton.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbButton.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbButton.Size = New System.Drawing.Size(63, 22)
        cmbButton.TabIndex = 31
        cmbArmhole.Location = New System.Drawing.Point(142, 87)
        cmbArmhole.Name = "cmbArmhole"
        cmbArmhole.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbArmhole.Properties.Appearance.Options.UseFont = True
        cmbArmhole.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbArmhole.Properties.AppearanceDropDown.Options.UseFont = True
        cmbArmhole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbArmhole.Properties.DropDownRows = 15
        cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbArmhole.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbArmhole.Size = New System.Drawing.Size(63, 22)
        cmbArmhole.TabIndex = 31
        cmbCbExtension.Location = New System.Drawing.Point(142, 319)
        cmbCbExtension.Name = "cmbCbExtension"
        cmbCbExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCbExtension.Properties.Appearance.Options.UseFont = True
        cmbCbExtension.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCbExtension.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCbExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCbExtension.Properties.DropDownRows = 15
        cmbCbExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCbExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCbExtension.Size = New System.Drawing.Size(63, 22)
        cmbCbExtension.TabIndex = 30
        cmbFlare.Enabled = False
        cmbFlare.Location = New System.Drawing.Point(142, 32)
        cmbFlare.Name = "cmbFlare"
        cmbFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFlare.Properties.Appearance.Options.UseFont = True
        cmbFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFlare.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFlare.Properties.DropDownRows = 15
        cmbFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFlare.Size = New System.Drawing.Size(63, 22)
        cmbFlare.TabIndex = 30
        LabelControl78.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl78.Appearance.Options.UseFont = True
        LabelControl78.Location = New System.Drawing.Point(19, 296)
        LabelControl78.Name = "LabelControl78"
        LabelControl78.Size = New System.Drawing.Size(88, 16)
        LabelControl78.TabIndex = 29
        LabelControl78.Text = "Cf Extension:"
        LabelControl79.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl79.Appearance.Options.UseFont = True
        LabelControl79.Location = New System.Drawing.Point(19, 243)
        LabelControl79.Name = "LabelControl79"
        LabelControl79.Size = New System.Drawing.Size(70, 16)
        LabelControl79.TabIndex = 28
        LabelControl79.Text = "Hip Depth:"
        LabelControl80.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl80.Appearance.Options.UseFont = True
        LabelControl80.Location = New System.Drawing.Point(18, 166)
        LabelControl80.Name = "LabelControl80"
        LabelControl80.Size = New System.Drawing.Size(113, 16)
        LabelControl80.TabIndex = 27
        LabelControl80.Text = "Shoulder Length:"
        LabelControl61.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl61.Appearance.Options.UseFont = True
        LabelControl61.Location = New System.Drawing.Point(19, 376)
        LabelControl61.Name = "LabelControl61"
        LabelControl61.Size = New System.Drawing.Size(82, 16)
        LabelControl61.TabIndex = 25
        LabelControl61.Text = "Button Size:"
        LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl42.Appearance.Options.UseFont = True
        LabelControl42.Location = New System.Drawing.Point(18, 322)
        LabelControl42.Name = "LabelControl42"
        LabelControl42.Size = New System.Drawing.Size(91, 16)
        LabelControl42.TabIndex = 24
        LabelControl42.Text = "Cb Extension:"
        LabelControl82.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl82.Appearance.Options.UseFont = True
        LabelControl82.Location = New System.Drawing.Point(19, 90)
        LabelControl82.Name = "LabelControl82"
        LabelControl82.Size = New System.Drawing.Size(102, 16)
        LabelControl82.TabIndex = 25
        LabelControl82.Text = "Armhole Depth:"
        LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl83.Appearance.Options.UseFont = True
        LabelControl83.Location = New System.Drawing.Point(18, 35)
        LabelControl83.Name = "LabelControl83"
        LabelControl83.Size = New System.Drawing.Size(86, 16)
        LabelControl83.TabIndex = 24
        LabelControl83.Text = "Jacket Flare:"
        LabelControl84.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl84.Appearance.Options.UseFont = True
        LabelControl84.Location = New System.Drawing.Point(18, 9)
        LabelControl84.Name = "LabelControl84"
        LabelControl84.Size = New System.Drawing.Size(99, 16)
        LabelControl84.TabIndex = 23
        LabelControl84.Text = "Jacket Length:"
        cmbLength.Location = New System.Drawing.Point(142, 6)
        cmbLength.Name = "cmbLength"
        cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbLength.Properties.Appearance.Options.UseFont = True
        cmbLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLength.Properties.DropDownRows = 15
        cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLength.Size = New System.Drawing.Size(63, 22)
        cmbLength.TabIndex = 22
        GroupControl42.Appearance.BackColor = System.Drawing.Color.White
        GroupControl42.Appearance.Options.UseBackColor = True
        GroupControl42.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl42.AppearanceCaption.Options.UseFont = True
        GroupControl42.Controls.Add(Me.XtraScrollableControl41)
        GroupControl42.Location = New System.Drawing.Point(21, 284)
        GroupControl42.Name = "GroupControl42"
        GroupControl42.Size = New System.Drawing.Size(231, 153)
        GroupControl42.TabIndex = 11
        GroupControl42.Text = "Neckline Settings"
        XtraScrollableControl41.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl41.Appearance.Options.UseBackColor = True
        XtraScrollableControl41.Controls.Add(cmbNeckPoint)
        XtraScrollableControl41.Controls.Add(cmbNeckWidth)
        XtraScrollableControl41.Controls.Add(cmbBNeckDepth)
        XtraScrollableControl41.Controls.Add(LabelControl57)
        XtraScrollableControl41.Controls.Add(LabelControl58)
        XtraScrollableControl41.Controls.Add(LabelControl59)
        XtraScrollableControl41.Controls.Add(LabelControl60)
        XtraScrollableControl41.Controls.Add(cmbFNeckDepth)
        XtraScrollableControl41.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl41.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl41.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl41.Name = "XtraScrollableControl41"
        XtraScrollableControl41.Size = New System.Drawing.Size(227, 128)
        XtraScrollableControl41.TabIndex = 0
        cmbNeckPoint.Location = New System.Drawing.Point(151, 88)
        cmbNeckPoint.Name = "cmbNeckPoint"
        cmbNeckPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        cmbNeckPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckPoint.Properties.DropDownRows = 15
        cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNeckPoint.Size = New System.Drawing.Size(63, 22)
        cmbNeckPoint.TabIndex = 32
        cmbNeckWidth.Location = New System.Drawing.Point(151, 62)
        cmbNeckWidth.Name = "cmbNeckWidth"
        cmbNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        cmbNeckWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckWidth.Properties.DropDownRows = 15
        cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNeckWidth.Size = New System.Drawing.Size(63, 22)
        cmbNeckWidth.TabIndex = 31
        cmbBNeckDepth.Location = New System.Drawing.Point(151, 37)
        cmbBNeckDepth.Name = "cmbBNeckDepth"
        cmbBNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbBNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBNeckDepth.Properties.DropDownRows = 15
        cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBNeckDepth.Size = New System.Drawing.Size(63, 22)
        cmbBNeckDepth.TabIndex = 30
        LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl57.Appearance.Options.UseFont = True
        LabelControl57.Location = New System.Drawing.Point(20, 91)
        LabelControl57.Name = "LabelControl57"
        LabelControl57.Size = New System.Drawing.Size(76, 16)
        LabelControl57.TabIndex = 26
        LabelControl57.Text = "Neck Point:"
        LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl58.Appearance.Options.UseFont = True
        LabelControl58.Location = New System.Drawing.Point(20, 65)
        LabelControl58.Name = "LabelControl58"
        LabelControl58.Size = New System.Drawing.Size(81, 16)
        LabelControl58.TabIndex = 25
        LabelControl58.Text = "Neck Width:"
        LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl59.Appearance.Options.UseFont = True
        LabelControl59.Location = New System.Drawing.Point(19, 40)
        LabelControl59.Name = "LabelControl59"
        LabelControl59.Size = New System.Drawing.Size(118, 16)
        LabelControl59.TabIndex = 24
        LabelControl59.Text = "Back Neck Depth:"
        LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl60.Appearance.Options.UseFont = True
        LabelControl60.Location = New System.Drawing.Point(19, 14)
        LabelControl60.Name = "LabelControl60"
        LabelControl60.Size = New System.Drawing.Size(122, 16)
        LabelControl60.TabIndex = 23
        LabelControl60.Text = "Front Neck Depth:"
        cmbFNeckDepth.EditValue = ""
        cmbFNeckDepth.Location = New System.Drawing.Point(151, 11)
        cmbFNeckDepth.Name = "cmbFNeckDepth"
        cmbFNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbFNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})

    End Sub


End Class
