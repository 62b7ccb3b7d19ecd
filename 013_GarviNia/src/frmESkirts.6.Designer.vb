Partial Class frmESkirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        GroupControl43.Size = New System.Drawing.Size(207, 124)
        GroupControl43.TabIndex = 12
        GroupControl43.Text = "Allowances"
        '
        'XtraScrollableControl42
        '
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
        XtraScrollableControl42.Size = New System.Drawing.Size(203, 99)
        XtraScrollableControl42.TabIndex = 0
        '
        'cmbHem
        '
        cmbHem.Location = New System.Drawing.Point(121, 67)
        cmbHem.Name = "cmbHem"
        cmbHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHem.Properties.Appearance.Options.UseFont = True
        cmbHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHem.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHem.Properties.DropDownRows = 15
        cmbHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHem.Size = New System.Drawing.Size(71, 22)
        cmbHem.TabIndex = 31
        '
        'cmbFacings
        '
        cmbFacings.Location = New System.Drawing.Point(121, 40)
        cmbFacings.Name = "cmbFacings"
        cmbFacings.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFacings.Properties.Appearance.Options.UseFont = True
        cmbFacings.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFacings.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFacings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFacings.Properties.DropDownRows = 15
        cmbFacings.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFacings.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFacings.Size = New System.Drawing.Size(71, 22)
        cmbFacings.TabIndex = 30
        '
        'LabelControl65
        '
        LabelControl65.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl65.Appearance.Options.UseFont = True
        LabelControl65.Location = New System.Drawing.Point(14, 63)
        LabelControl65.Name = "LabelControl65"
        LabelControl65.Size = New System.Drawing.Size(41, 16)
        LabelControl65.TabIndex = 25
        LabelControl65.Text = "Hems:"
        '
        'LabelControl66
        '
        LabelControl66.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl66.Appearance.Options.UseFont = True
        LabelControl66.Location = New System.Drawing.Point(13, 36)
        LabelControl66.Name = "LabelControl66"
        LabelControl66.Size = New System.Drawing.Size(56, 16)
        LabelControl66.TabIndex = 24
        LabelControl66.Text = "Facings:"
        '
        'LabelControl67
        '
        LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl67.Appearance.Options.UseFont = True
        LabelControl67.Location = New System.Drawing.Point(14, 10)
        LabelControl67.Name = "LabelControl67"
        LabelControl67.Size = New System.Drawing.Size(49, 16)
        LabelControl67.TabIndex = 23
        LabelControl67.Text = "Seams:"
        '
        'cmbSeams
        '
        cmbSeams.Location = New System.Drawing.Point(121, 12)
        cmbSeams.Name = "cmbSeams"
        cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSeams.Properties.Appearance.Options.UseFont = True
        cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSeams.Properties.DropDownRows = 15
        cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSeams.Size = New System.Drawing.Size(71, 22)
        cmbSeams.TabIndex = 22
        '
        'GroupControl46
        '
        GroupControl46.Appearance.BackColor = System.Drawing.Color.White
        GroupControl46.Appearance.Options.UseBackColor = True
        GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl46.AppearanceCaption.Options.UseFont = True
        GroupControl46.Controls.Add(XtraScrollableControl45)
        GroupControl46.Location = New System.Drawing.Point(234, 7)
        GroupControl46.Name = "GroupControl46"
        GroupControl46.Size = New System.Drawing.Size(219, 473)
        GroupControl46.TabIndex = 11
        GroupControl46.Text = "Settings"
        '
        'XtraScrollableControl45
        '
        XtraScrollableControl45.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl45.Appearance.Options.UseBackColor = True
        XtraScrollableControl45.Controls.Add(cmbZipperType)
        XtraScrollableControl45.Controls.Add(LabelControl27)
        XtraScrollableControl45.Controls.Add(cmbTrainLength)
        XtraScrollableControl45.Controls.Add(LabelControl56)
        XtraScrollableControl45.Controls.Add(LabelControl10)
        XtraScrollableControl45.Controls.Add(cmbLYokeDepth)
        XtraScrollableControl45.Controls.Add(LabelControl83)
        XtraScrollableControl45.Controls.Add(LabelControl1)
        XtraScrollableControl45.Controls.Add(LabelControl11)
        XtraScrollableControl45.Controls.Add(cmbSkirtGathers)
        XtraScrollableControl45.Controls.Add(LabelControl109)
        XtraScrollableControl45.Controls.Add(LabelControl8)
        XtraScrollableControl45.Controls.Add(cmbNumPleats)
        XtraScrollableControl45.Controls.Add(LabelControl4)
        XtraScrollableControl45.Controls.Add(cmbFlare)
        XtraScrollableControl45.Controls.Add(LabelControl3)
        XtraScrollableControl45.Controls.Add(cmbWaistband)
        XtraScrollableControl45.Controls.Add(LabelControl2)
        XtraScrollableControl45.Controls.Add(cmbPleatWidth)
        XtraScrollableControl45.Controls.Add(LabelControl60)
        XtraScrollableControl45.Controls.Add(LabelControl100)
        XtraScrollableControl45.Controls.Add(cmbLength)
        XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl45.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl45.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl45.Name = "XtraScrollableControl45"
        XtraScrollableControl45.Size = New System.Drawing.Size(215, 448)
        XtraScrollableControl45.TabIndex = 0
        '
        'cmbZipperType
        '
        cmbZipperType.EditValue = "Centered"
        cmbZipperType.Location = New System.Drawing.Point(33, 401)
        cmbZipperType.Name = "cmbZipperType"
        cmbZipperType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbZipperType.Properties.Appearance.Options.UseFont = True
        cmbZipperType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbZipperType.Properties.AppearanceDropDown.Options.UseFont = True
        cmbZipperType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbZipperType.Properties.DropDownRows = 15
        cmbZipperType.Properties.Items.AddRange(New Object() {"Centered", "Lapped", "Invisible", "Separating"})
        cmbZipperType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbZipperType.Size = New System.Drawing.Size(166, 22)
        cmbZipperType.TabIndex = 148
        '
        'LabelControl27
        '
        LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl27.Appearance.Options.UseFont = True
        LabelControl27.Location = New System.Drawing.Point(13, 371)
        LabelControl27.Name = "LabelControl27"
        LabelControl27.Size = New System.Drawing.Size(85, 16)
        LabelControl27.TabIndex = 147
        LabelControl27.Text = "Zipper Type:"
        '
        'cmbTrainLength
        '
        cmbTrainLength.Enabled = False
        cmbTrainLength.Location = New System.Drawing.Point(136, 313)
        cmbTrainLength.Name = "cmbTrainLength"
        cmbTrainLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbTrainLength.Properties.Appearance.Options.UseFont = True
        cmbTrainLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbTrainLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbTrainLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbTrainLength.Properties.DropDownRows = 15
        cmbTrainLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbTrainLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbTrainLength.Size = New System.Drawing.Size(63, 22)
        cmbTrainLength.TabIndex = 49
        '
        'LabelControl56
        '
        LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl56.Appearance.Options.UseFont = True
        LabelControl56.Location = New System.Drawing.Point(14, 282)
        LabelControl56.Name = "LabelControl56"
        LabelControl56.Size = New System.Drawing.Size(82, 16)
        LabelControl56.TabIndex = 23
        LabelControl56.Text = "Yoke Depth:"
        '
        'LabelControl10
        '
        LabelControl10.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl10.Appearance.Options.UseBackColor = True
        LabelControl10.Appearance.Options.UseFont = True
        LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl10.Location = New System.Drawing.Point(31, 170)
        LabelControl10.Name = "LabelControl10"
        LabelControl10.Size = New System.Drawing.Size(145, 2)
        LabelControl10.TabIndex = 113
        '
        'cmbLYokeDepth
        '
        cmbLYokeDepth.Enabled = False
        cmbLYokeDepth.Location = New System.Drawing.Point(136, 279)
        cmbLYokeDepth.Name = "cmbLYokeDepth"
        cmbLYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbLYokeDepth.Properties.Appearance.Options.UseFont = True
        cmbLYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLYokeDepth.Properties.DropDownRows = 15
        cmbLYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLYokeDepth.Size = New System.Drawing.Size(63, 22)
        cmbLYokeDepth.TabIndex = 22
        '
        'LabelControl83
        '
        LabelControl83.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl83.Appearance.Options.UseBackColor = True
        LabelControl83.Appearance.Options.UseFont = True
        LabelControl83.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl83.Location = New System.Drawing.Point(31, 88)
        LabelControl83.Name = "LabelControl83"
        LabelControl83.Size = New System.Drawing.Size(145, 2)
        LabelControl83.TabIndex = 112
        '
        'LabelControl1
        '
        LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl1.Appearance.Options.UseBackColor = True
        LabelControl1.Appearance.Options.UseFont = True
        LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl1.Location = New System.Drawing.Point(31, 355)
        LabelControl1.Name = "LabelControl1"
        LabelControl1.Size = New System.Drawing.Size(145, 2)
        LabelControl1.TabIndex = 114
        LabelControl1.Visible = False
        '
        'LabelControl11
        '
        LabelControl11.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl11.Appearance.Options.UseBackColor = True
        LabelControl11.Appearance.Options.UseFont = True
        LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl11.Location = New System.Drawing.Point(31, 258)
        LabelControl11.Name = "LabelControl11"
        LabelControl11.Size = New System.Drawing.Size(145, 2)
        LabelControl11.TabIndex = 114
        LabelControl11.Visible = False
        '
        'cmbSkirtGathers
        '
        cmbSkirtGathers.Enabled = False
        cmbSkirtGathers.Location = New System.Drawing.Point(136, 135)
        cmbSkirtGathers.Name = "cmbSkirtGathers"
        cmbSkirtGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSkirtGathers.Properties.Appearance.Options.UseFont = True
        cmbSkirtGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSkirtGathers.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSkirtGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSkirtGathers.Properties.DropDownRows = 15
        cmbSkirtGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSkirtGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSkirtGathers.Size = New System.Drawing.Size(63, 22)
        cmbSkirtGathers.TabIndex = 101
        '
        'LabelControl109
        '
        LabelControl109.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl109.Appearance.Options.UseFont = True
        LabelControl109.Location = New System.Drawing.Point(14, 316)
        LabelControl109.Name = "LabelControl109"
        LabelControl109.Size = New System.Drawing.Size(89, 16)
        LabelControl109.TabIndex = 48
        LabelControl109.Text = "Train Length:"
        '
        'LabelControl8
        '
        LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl8.Appearance.Options.UseFont = True
        LabelControl8.Location = New System.Drawing.Point(18, 138)
        LabelControl8.Name = "LabelControl8"
        LabelControl8.Size = New System.Drawing.Size(92, 16)
        LabelControl8.TabIndex = 100
        LabelControl8.Text = "Skirt Gathers:"
        '
        'cmbNumPleats
        '
        cmbNumPleats.Enabled = False
        cmbNumPleats.Location = New System.Drawing.Point(136, 213)
        cmbNumPleats.Name = "cmbNumPleats"
        cmbNumPleats.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNumPleats.Properties.Appearance.Options.UseFont = True
        cmbNumPleats.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNumPleats.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNumPleats.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNumPleats.Properties.DropDownRows = 15
        cmbNumPleats.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNumPleats.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNumPleats.Size = New System.Drawing.Size(63, 22)
        cmbNumPleats.TabIndex = 97
        '
        'LabelControl4
        '
        LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl4.Appearance.Options.UseFont = True
        LabelControl4.Location = New System.Drawing.Point(18, 216)
        LabelControl4.Name = "LabelControl4"
        LabelControl4.Size = New System.Drawing.Size(79, 16)
        LabelControl4.TabIndex = 96
        LabelControl4.Text = "Num Pleats:"
        '
        'cmbFlare
        '
        cmbFlare.Enabled = False
        cmbFlare.Location = New System.Drawing.Point(136, 49)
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
        cmbFlare.TabIndex = 95
        '
        'LabelControl3
        '
        LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl3.Appearance.Options.UseFont = True
        LabelControl3.Location = New System.Drawing.Point(20, 52)
        LabelControl3.Name = "LabelControl3"
        LabelControl3.Size = New System.Drawing.Size(38, 16)
        LabelControl3.TabIndex = 94
        LabelControl3.Text = "Flare:"
        '
        'cmbWaistband
        '
        cmbWaistband.Location = New System.Drawing.Point(136, 103)
        cmbWaistband.Name = "cmbWaistband"
        cmbWaistband.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbWaistband.Properties.Appearance.Options.UseFont = True
        cmbWaistband.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbWaistband.Properties.AppearanceDropDown.Options.UseFont = True
        cmbWaistband.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbWaistband.Properties.DropDownRows = 15
        cmbWaistband.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbWaistband.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbWaistband.Size = New System.Drawing.Size(63, 22)
        cmbWaistband.TabIndex = 91
        '
        'LabelControl2
        '
        LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl2.Appearance.Options.UseFont = True
        LabelControl2.Location = New System.Drawing.Point(19, 106)
        LabelControl2.Name = "LabelControl2"
        LabelControl2.Size = New System.Drawing.Size(108, 16)
        LabelControl2.TabIndex = 90
        LabelControl2.Text = "Waistline Width:"
        '
        'cmbPleatWidth
        '
        cmbPleatWidth.Enabled = False
        cmbPleatWidth.Location = New System.Drawing.Point(136, 185)
        cmbPleatWidth.Name = "cmbPleatWidth"
        cmbPleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPleatWidth.Properties.Appearance.Options.UseFont = True
        cmbPleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPleatWidth.Properties.DropDownRows = 15
        cmbPleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPleatWidth.Size = New System.Drawing.Size(63, 22)
        cmbPleatWidth.TabIndex = 89
        '
        'LabelControl60
        '
        LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl60.Appearance.Options.UseFont = True
        LabelControl60.Location = New System.Drawing.Point(18, 188)
        LabelControl60.Name = "LabelControl60"
        LabelControl60.Size = New System.Drawing.Size(82, 16)
        LabelControl60.TabIndex = 88
        LabelControl60.Text = "Pleat Width:"
        '
        'LabelControl100
        '
        LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl100.Appearance.Options.UseFont = True
        LabelControl100.Location = New System.Drawing.Point(20, 18)
        LabelControl100.Name = "LabelControl100"
        LabelControl100.Size = New System.Drawing.Size(86, 16)
        LabelControl100.TabIndex = 41
        LabelControl100.Text = "Skirt Length:"
        '
        'cmbLength
        '
        cmbLength.Location = New System.Drawing.Point(136, 14)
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
        cmbLength.TabIndex = 40
        '
        'tabExtras
        '
        tabExtras.Controls.Add(optSkirtLength1)
        tabExtras.Controls.Add(optLPocket11)
        tabExtras.Controls.Add(optClosure0)
        tabExtras.Controls.Add(LabelControl12)
        tabExtras.Controls.Add(cmbLPocketWidth)
        tabExtras.Controls.Add(optLPocket10)
        tabExtras.Controls.Add(cmbFlareDepth)
        tabExtras.Controls.Add(optWaist8)
        tabExtras.Controls.Add(LabelControl63)
        tabExtras.Controls.Add(cmbChestEase)
        tabExtras.Controls.Add(optWaist5)
        tabExtras.Controls.Add(optInsetPleats1)
        tabExtras.Controls.Add(optWaist7)
        tabExtras.Controls.Add(cmbCfExtension)
        tabExtras.Controls.Add(optWaist9)
        tabExtras.Controls.Add(optInsetPleats2)
        tabExtras.Controls.Add(optClosure1)
        tabExtras.Controls.Add(optClosure3)
        tabExtras.Controls.Add(cmbCbExtension)
        tabExtras.Controls.Add(optClosure2)
        tabExtras.Controls.Add(optHemSweep3)
        tabExtras.Controls.Add(optClosure9)
        tabExtras.Controls.Add(LabelControl78)
        tabExtras.Controls.Add(optClosure10)
        tabExtras.Controls.Add(optClosure22)
        tabExtras.Controls.Add(optWaist11)
        tabExtras.Controls.Add(LabelControl42)
        tabExtras.Controls.Add(GroupControl5)
        tabExtras.Controls.Add(LabelControl61)
        tabExtras.Controls.Add(optHemShape4)
        tabExtras.Controls.Add(cmbButton)
        tabExtras.Controls.Add(optClosure7)
        tabExtras.Controls.Add(GroupControl9)
        tabExtras.Controls.Add(grpUYoke)
        tabExtras.Controls.Add(optClosure21)
        tabExtras.Controls.Add(GroupControl8)
        tabExtras.Controls.Add(optClosure8)
        tabExtras.Controls.Add(optHemShape6)
        tabExtras.Controls.Add(optClosure23)
        tabExtras.Controls.Add(optHemShape2)
        tabExtras.Controls.Add(optClosure6)
        tabExtras.Controls.Add(GroupControl4)
        tabExtras.Controls.Add(optWaist10)
        tabExtras.Controls.Add(GroupControl10)
        tabExtras.Name = "tabExtras"
        tabExtras.PageVisible = False
        tabExtras.Size = New System.Drawing.Size(787, 706)
        tabExtras.Text = "Extras"
        '
        'optSkirtLength1
        '
        optSkirtLength1.Location = New System.Drawing.Point(481, 322)
        optSkirtLength1.Name = "optSkirtLength1"
        optSkirtLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSkirtLength1.Properties.Appearance.Options.UseFont = True
        optSkirtLength1.Properties.Caption = "Mini"
        optSkirtLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtLength1.Properties.RadioGroupIndex = 1
        optSkirtLength1.Size = New System.Drawing.Size(90, 20)
        optSkirtLength1.TabIndex = 0
        optSkirtLength1.TabStop = False
        optSkirtLength1.Tag = "1"
        optSkirtLength1.Visible = False
        '
        'optLPocket11
        '
        optLPocket11.Location = New System.Drawing.Point(605, 469)
        optLPocket11.Name = "optLPocket11"
        optLPocket11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket11.Properties.Appearance.Options.UseFont = True
        optLPocket11.Properties.Caption = "Inset"
        optLPocket11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket11.Properties.RadioGroupIndex = 1
        optLPocket11.Size = New System.Drawing.Size(105, 20)
        optLPocket11.TabIndex = 35
        optLPocket11.TabStop = False
        optLPocket11.Tag = "11"
        optLPocket11.Visible = False
        '
        'optClosure0
        '
        optClosure0.Location = New System.Drawing.Point(639, 73)
        optClosure0.Name = "optClosure0"
        optClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure0.Properties.Appearance.Options.UseFont = True
        optClosure0.Properties.Caption = "No Closure"
        optClosure0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optClosure0.Properties.RadioGroupIndex = 1
        optClosure0.Size = New System.Drawing.Size(117, 20)
        optClosure0.TabIndex = 32
        optClosure0.TabStop = False
        optClosure0.Tag = "0"
        optClosure0.Visible = False
        '
        'LabelControl12
        '
        LabelControl12.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl12.Appearance.Options.UseBackColor = True
        LabelControl12.Appearance.Options.UseFont = True
        LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl12.Location = New System.Drawing.Point(628, 291)
        LabelControl12.Name = "LabelControl12"
        LabelControl12.Size = New System.Drawing.Size(145, 2)
        LabelControl12.TabIndex = 115
        LabelControl12.Visible = False
        '
        'cmbLPocketWidth
        '
        cmbLPocketWidth.Location = New System.Drawing.Point(630, 511)
        cmbLPocketWidth.Name = "cmbLPocketWidth"
        cmbLPocketWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLPocketWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLPocketWidth.Size = New System.Drawing.Size(56, 20)
        cmbLPocketWidth.TabIndex = 24
        cmbLPocketWidth.Visible = False
        '
        'optLPocket10
        '
        optLPocket10.Location = New System.Drawing.Point(605, 439)
        optLPocket10.Name = "optLPocket10"
        optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket10.Properties.Appearance.Options.UseFont = True
        optLPocket10.Properties.Caption = "Front Hip"
        optLPocket10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket10.Properties.RadioGroupIndex = 1
        optLPocket10.Size = New System.Drawing.Size(105, 20)
        optLPocket10.TabIndex = 3
        optLPocket10.TabStop = False
        optLPocket10.Tag = "10"
        optLPocket10.Visible = False
        '
        'cmbFlareDepth
        '
        cmbFlareDepth.Enabled = False
        cmbFlareDepth.Location = New System.Drawing.Point(425, 451)
        cmbFlareDepth.Name = "cmbFlareDepth"
        cmbFlareDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFlareDepth.Properties.Appearance.Options.UseFont = True
        cmbFlareDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFlareDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFlareDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFlareDepth.Size = New System.Drawing.Size(63, 22)
        cmbFlareDepth.TabIndex = 37
        cmbFlareDepth.Visible = False
        '
        'optWaist8
        '
        optWaist8.Location = New System.Drawing.Point(481, 127)
        optWaist8.Name = "optWaist8"
        optWaist8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optWaist8.Properties.Appearance.Options.UseFont = True
        optWaist8.Properties.Caption = "Darts/Elastic"
        optWaist8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optWaist8.Properties.RadioGroupIndex = 1
        optWaist8.Size = New System.Drawing.Size(114, 20)
        optWaist8.TabIndex = 8
        optWaist8.TabStop = False
        optWaist8.Tag = "8"
        optWaist8.Visible = False
        '
        'LabelControl63
        '
        LabelControl63.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl63.Appearance.Options.UseFont = True
        LabelControl63.Location = New System.Drawing.Point(425, 427)
        LabelControl63.Name = "LabelControl63"
        LabelControl63.Size = New System.Drawing.Size(82, 16)
        LabelControl63.TabIndex = 36
        LabelControl63.Text = "Flare Depth:"
        LabelControl63.Visible = False
        '
        'cmbChestEase
        '
        cmbChestEase.Location = New System.Drawing.Point(317, 406)
        cmbChestEase.Name = "cmbChestEase"
        cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbChestEase.Properties.Appearance.Options.UseFont = True
        cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbChestEase.Size = New System.Drawing.Size(63, 22)
        cmbChestEase.TabIndex = 133
        cmbChestEase.Visible = False
        '
        'optWaist5
        '
        optWaist5.Location = New System.Drawing.Point(481, 217)
        optWaist5.Name = "optWaist5"
        optWaist5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optWaist5.Properties.Appearance.Options.UseFont = True
        optWaist5.Properties.Caption = "High Waist"
        optWaist5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optWaist5.Properties.RadioGroupIndex = 1
        optWaist5.Size = New System.Drawing.Size(114, 20)
        optWaist5.TabIndex = 3
        optWaist5.TabStop = False
        optWaist5.Tag = "5"
        optWaist5.Visible = False
        '
        'optInsetPleats1
        '
        optInsetPleats1.Enabled = False
        optInsetPleats1.Location = New System.Drawing.Point(318, 481)
        optInsetPleats1.Name = "optInsetPleats1"
        optInsetPleats1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optInsetPleats1.Properties.Appearance.Options.UseFont = True
        optInsetPleats1.Properties.Caption = "Side Panel"
        optInsetPleats1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optInsetPleats1.Properties.RadioGroupIndex = 1
        optInsetPleats1.Size = New System.Drawing.Size(105, 20)
        optInsetPleats1.TabIndex = 1
        optInsetPleats1.TabStop = False
        optInsetPleats1.Tag = "1"
        optInsetPleats1.Visible = False
        '
        'optWaist7
        '
        optWaist7.Location = New System.Drawing.Point(481, 157)
        optWaist7.Name = "optWaist7"
        optWaist7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optWaist7.Properties.Appearance.Options.UseFont = True
        optWaist7.Properties.Caption = "Elastic Front"
        optWaist7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optWaist7.Properties.RadioGroupIndex = 1
        optWaist7.Size = New System.Drawing.Size(114, 20)
        optWaist7.TabIndex = 11
        optWaist7.TabStop = False
        optWaist7.Tag = "7"
        optWaist7.Visible = False
        '
        'cmbCfExtension
        '
        cmbCfExtension.Location = New System.Drawing.Point(742, 304)
        cmbCfExtension.Name = "cmbCfExtension"
        cmbCfExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCfExtension.Properties.Appearance.Options.UseFont = True
        cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    End Sub

End Class
