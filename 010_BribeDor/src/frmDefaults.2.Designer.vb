Partial Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        cmbSleeveElbowDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbSleeveElbowDepth.Size = New System.Drawing.Size(61, 22)
        cmbSleeveElbowDepth.TabIndex = 32
        '
        'cmbSleeveElbowCirc
        '
        cmbSleeveElbowCirc.Location = New System.Drawing.Point(127, 89)
        cmbSleeveElbowCirc.Name = "cmbSleeveElbowCirc"
        cmbSleeveElbowCirc.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSleeveElbowCirc.Properties.Appearance.Options.UseFont = True
        cmbSleeveElbowCirc.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSleeveElbowCirc.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSleeveElbowCirc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSleeveElbowCirc.Properties.DropDownRows = 15
        cmbSleeveElbowCirc.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSleeveElbowCirc.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbSleeveElbowCirc.Size = New System.Drawing.Size(61, 22)
        cmbSleeveElbowCirc.TabIndex = 33
        '
        'cmbSleeveCuffLength
        '
        cmbSleeveCuffLength.Location = New System.Drawing.Point(127, 137)
        cmbSleeveCuffLength.Name = "cmbSleeveCuffLength"
        cmbSleeveCuffLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSleeveCuffLength.Properties.Appearance.Options.UseFont = True
        cmbSleeveCuffLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSleeveCuffLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSleeveCuffLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSleeveCuffLength.Properties.DropDownRows = 15
        cmbSleeveCuffLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSleeveCuffLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbSleeveCuffLength.Size = New System.Drawing.Size(61, 22)
        cmbSleeveCuffLength.TabIndex = 34
        '
        'LabelControl31
        '
        LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl31.Appearance.Options.UseFont = True
        LabelControl31.Location = New System.Drawing.Point(15, 65)
        LabelControl31.Name = "LabelControl31"
        LabelControl31.Size = New System.Drawing.Size(85, 14)
        LabelControl31.TabIndex = 26
        LabelControl31.Text = "Elbow Depth:"
        '
        'cmbSleeveHemWidth
        '
        cmbSleeveHemWidth.Location = New System.Drawing.Point(127, 4)
        cmbSleeveHemWidth.Name = "cmbSleeveHemWidth"
        cmbSleeveHemWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSleeveHemWidth.Properties.Appearance.Options.UseFont = True
        cmbSleeveHemWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSleeveHemWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSleeveHemWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSleeveHemWidth.Properties.DropDownRows = 15
        cmbSleeveHemWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSleeveHemWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbSleeveHemWidth.Size = New System.Drawing.Size(61, 22)
        cmbSleeveHemWidth.TabIndex = 31
        '
        'LabelControl32
        '
        LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl32.Appearance.Options.UseFont = True
        LabelControl32.Location = New System.Drawing.Point(15, 92)
        LabelControl32.Name = "LabelControl32"
        LabelControl32.Size = New System.Drawing.Size(89, 14)
        LabelControl32.TabIndex = 27
        LabelControl32.Text = "Elbow Circum:"
        '
        'LabelControl34
        '
        LabelControl34.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl34.Appearance.Options.UseFont = True
        LabelControl34.Location = New System.Drawing.Point(15, 7)
        LabelControl34.Name = "LabelControl34"
        LabelControl34.Size = New System.Drawing.Size(70, 14)
        LabelControl34.TabIndex = 25
        LabelControl34.Text = "Hem Allow:"
        '
        'GroupControl20
        '
        GroupControl20.Appearance.BackColor = System.Drawing.Color.White
        GroupControl20.Appearance.Options.UseBackColor = True
        GroupControl20.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl20.AppearanceCaption.Options.UseFont = True
        GroupControl20.Controls.Add(XtraScrollableControl20)
        GroupControl20.Location = New System.Drawing.Point(481, 11)
        GroupControl20.Name = "GroupControl20"
        GroupControl20.Size = New System.Drawing.Size(192, 118)
        GroupControl20.TabIndex = 131
        GroupControl20.Text = "Pockets"
        '
        'XtraScrollableControl20
        '
        XtraScrollableControl20.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl20.Appearance.Options.UseBackColor = True
        XtraScrollableControl20.Controls.Add(LabelControl10)
        XtraScrollableControl20.Controls.Add(cmbPktBag)
        XtraScrollableControl20.Controls.Add(LabelControl12)
        XtraScrollableControl20.Controls.Add(LabelControl15)
        XtraScrollableControl20.Controls.Add(cmbPktDepth)
        XtraScrollableControl20.Controls.Add(cmbPktOpen)
        XtraScrollableControl20.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl20.Location = New System.Drawing.Point(2, 22)
        XtraScrollableControl20.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl20.Name = "XtraScrollableControl20"
        XtraScrollableControl20.Size = New System.Drawing.Size(188, 94)
        XtraScrollableControl20.TabIndex = 0
        '
        'LabelControl10
        '
        LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl10.Appearance.Options.UseFont = True
        LabelControl10.Location = New System.Drawing.Point(10, 64)
        LabelControl10.Name = "LabelControl10"
        LabelControl10.Size = New System.Drawing.Size(71, 14)
        LabelControl10.TabIndex = 33
        LabelControl10.Text = "Bag Depth:"
        '
        'cmbPktBag
        '
        cmbPktBag.Location = New System.Drawing.Point(95, 61)
        cmbPktBag.Name = "cmbPktBag"
        cmbPktBag.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktBag.Properties.Appearance.Options.UseFont = True
        cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktBag.Properties.DropDownRows = 15
        cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbPktBag.Size = New System.Drawing.Size(67, 22)
        cmbPktBag.TabIndex = 32
        '
        'LabelControl12
        '
        LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl12.Appearance.Options.UseFont = True
        LabelControl12.Location = New System.Drawing.Point(10, 9)
        LabelControl12.Name = "LabelControl12"
        LabelControl12.Size = New System.Drawing.Size(58, 14)
        LabelControl12.TabIndex = 31
        LabelControl12.Text = "Opening:"
        '
        'LabelControl15
        '
        LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl15.Appearance.Options.UseFont = True
        LabelControl15.Location = New System.Drawing.Point(10, 36)
        LabelControl15.Name = "LabelControl15"
        LabelControl15.Size = New System.Drawing.Size(43, 14)
        LabelControl15.TabIndex = 30
        LabelControl15.Text = "Depth:"
        '
        'cmbPktDepth
        '
        cmbPktDepth.Location = New System.Drawing.Point(95, 34)
        cmbPktDepth.Name = "cmbPktDepth"
        cmbPktDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktDepth.Properties.Appearance.Options.UseFont = True
        cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktDepth.Properties.DropDownRows = 15
        cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbPktDepth.Size = New System.Drawing.Size(67, 22)
        cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        cmbPktOpen.Location = New System.Drawing.Point(95, 6)
        cmbPktOpen.Name = "cmbPktOpen"
        cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktOpen.Properties.Appearance.Options.UseFont = True
        cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktOpen.Properties.DropDownRows = 15
        cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbPktOpen.Size = New System.Drawing.Size(67, 22)
        cmbPktOpen.TabIndex = 28
        '
        'GroupControl42
        '
        GroupControl42.Appearance.BackColor = System.Drawing.Color.White
        GroupControl42.Appearance.Options.UseBackColor = True
        GroupControl42.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl42.AppearanceCaption.Options.UseFont = True
        GroupControl42.Controls.Add(XtraScrollableControl41)
        GroupControl42.Location = New System.Drawing.Point(17, 341)
        GroupControl42.Name = "GroupControl42"
        GroupControl42.Size = New System.Drawing.Size(215, 187)
        GroupControl42.TabIndex = 19
        GroupControl42.Text = "Neckline Settings"
        '
        'XtraScrollableControl41
        '
        XtraScrollableControl41.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl41.Appearance.Options.UseBackColor = True
        XtraScrollableControl41.Controls.Add(cmbNeckSplit)
        XtraScrollableControl41.Controls.Add(LabelControl33)
        XtraScrollableControl41.Controls.Add(cmbNeckPoint)
        XtraScrollableControl41.Controls.Add(cmbNeckWidth)
        XtraScrollableControl41.Controls.Add(cmbBNeckDepth)
        XtraScrollableControl41.Controls.Add(LabelControl57)
        XtraScrollableControl41.Controls.Add(LabelControl58)
        XtraScrollableControl41.Controls.Add(LabelControl59)
        XtraScrollableControl41.Controls.Add(LabelControl60)
        XtraScrollableControl41.Controls.Add(cmbFNeckDepth)
        XtraScrollableControl41.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl41.Location = New System.Drawing.Point(2, 22)
        XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl41.Name = "XtraScrollableControl41"
        XtraScrollableControl41.Size = New System.Drawing.Size(211, 163)
        XtraScrollableControl41.TabIndex = 0
        '
        'cmbNeckSplit
        '
        cmbNeckSplit.Location = New System.Drawing.Point(132, 123)
        cmbNeckSplit.Name = "cmbNeckSplit"
        cmbNeckSplit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckSplit.Properties.Appearance.Options.UseFont = True
        cmbNeckSplit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckSplit.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckSplit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckSplit.Properties.DropDownRows = 15
        cmbNeckSplit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckSplit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbNeckSplit.Size = New System.Drawing.Size(67, 22)
        cmbNeckSplit.TabIndex = 136
        '
        'LabelControl33
        '
        LabelControl33.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl33.Appearance.Options.UseFont = True
        LabelControl33.Location = New System.Drawing.Point(16, 126)
        LabelControl33.Name = "LabelControl33"
        LabelControl33.Size = New System.Drawing.Size(66, 14)
        LabelControl33.TabIndex = 135
        LabelControl33.Text = "Neck Split:"
        '
        'cmbNeckPoint
        '
        cmbNeckPoint.Location = New System.Drawing.Point(132, 68)
        cmbNeckPoint.Name = "cmbNeckPoint"
        cmbNeckPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        cmbNeckPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckPoint.Properties.DropDownRows = 15
        cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbNeckPoint.Size = New System.Drawing.Size(67, 22)
        cmbNeckPoint.TabIndex = 32
        '
        'cmbNeckWidth
        '
        cmbNeckWidth.Location = New System.Drawing.Point(132, 95)
        cmbNeckWidth.Name = "cmbNeckWidth"
        cmbNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        cmbNeckWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckWidth.Properties.DropDownRows = 15
        cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbNeckWidth.Size = New System.Drawing.Size(67, 22)
        cmbNeckWidth.TabIndex = 31
        '
        'cmbBNeckDepth
        '
        cmbBNeckDepth.Location = New System.Drawing.Point(132, 41)
        cmbBNeckDepth.Name = "cmbBNeckDepth"
        cmbBNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbBNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBNeckDepth.Properties.DropDownRows = 15
        cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbBNeckDepth.Size = New System.Drawing.Size(67, 22)
        cmbBNeckDepth.TabIndex = 30
        '
        'LabelControl57
        '
        LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl57.Appearance.Options.UseFont = True
        LabelControl57.Location = New System.Drawing.Point(16, 71)
        LabelControl57.Name = "LabelControl57"
        LabelControl57.Size = New System.Drawing.Size(71, 14)
        LabelControl57.TabIndex = 26
        LabelControl57.Text = "Neck Point:"
        '
        'LabelControl58
        '
        LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl58.Appearance.Options.UseFont = True
        LabelControl58.Location = New System.Drawing.Point(16, 98)
        LabelControl58.Name = "LabelControl58"
        LabelControl58.Size = New System.Drawing.Size(76, 14)
        LabelControl58.TabIndex = 25
        LabelControl58.Text = "Neck Width:"
        '
        'LabelControl59
        '
        LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl59.Appearance.Options.UseFont = True
        LabelControl59.Location = New System.Drawing.Point(15, 44)
        LabelControl59.Name = "LabelControl59"
        LabelControl59.Size = New System.Drawing.Size(110, 14)
        LabelControl59.TabIndex = 24
        LabelControl59.Text = "Back Neck Depth:"
        '
        'LabelControl60
        '
        LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl60.Appearance.Options.UseFont = True
        LabelControl60.Location = New System.Drawing.Point(15, 17)
        LabelControl60.Name = "LabelControl60"
        LabelControl60.Size = New System.Drawing.Size(114, 14)
        LabelControl60.TabIndex = 23
        LabelControl60.Text = "Front Neck Depth:"
        '
        'cmbFNeckDepth
        '
        cmbFNeckDepth.EditValue = ""
        cmbFNeckDepth.Location = New System.Drawing.Point(132, 14)
        cmbFNeckDepth.Name = "cmbFNeckDepth"
        cmbFNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbFNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFNeckDepth.Properties.DropDownRows = 15
        cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbFNeckDepth.Size = New System.Drawing.Size(67, 22)
        cmbFNeckDepth.TabIndex = 22
        '
        'GroupControl17
        '
        GroupControl17.Appearance.BackColor = System.Drawing.Color.White
        GroupControl17.Appearance.Options.UseBackColor = True
        GroupControl17.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl17.AppearanceCaption.Options.UseFont = True
        GroupControl17.Controls.Add(XtraScrollableControl18)
        GroupControl17.Location = New System.Drawing.Point(17, 18)
        GroupControl17.Name = "GroupControl17"
        GroupControl17.Size = New System.Drawing.Size(215, 113)
        GroupControl17.TabIndex = 50
        GroupControl17.Text = "Allowances"
        '
        'XtraScrollableControl18
        '
        XtraScrollableControl18.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl18.Appearance.Options.UseBackColor = True
        XtraScrollableControl18.Controls.Add(cmbHem)
        XtraScrollableControl18.Controls.Add(cmbFacings)
        XtraScrollableControl18.Controls.Add(LabelControl5)
        XtraScrollableControl18.Controls.Add(LabelControl6)
        XtraScrollableControl18.Controls.Add(LabelControl8)
        XtraScrollableControl18.Controls.Add(cmbSeams)
        XtraScrollableControl18.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl18.Location = New System.Drawing.Point(2, 22)
        XtraScrollableControl18.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl18.Name = "XtraScrollableControl18"
        XtraScrollableControl18.Size = New System.Drawing.Size(211, 89)
        XtraScrollableControl18.TabIndex = 0
        '
        'cmbHem
        '
        cmbHem.Location = New System.Drawing.Point(132, 57)
        cmbHem.Name = "cmbHem"
        cmbHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHem.Properties.Appearance.Options.UseFont = True
        cmbHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHem.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHem.Properties.DropDownRows = 15
        cmbHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbHem.Size = New System.Drawing.Size(66, 22)
        cmbHem.TabIndex = 31
        '
        'cmbFacings
        '
        cmbFacings.Location = New System.Drawing.Point(132, 33)
        cmbFacings.Name = "cmbFacings"
        cmbFacings.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFacings.Properties.Appearance.Options.UseFont = True
        cmbFacings.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFacings.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFacings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFacings.Properties.DropDownRows = 15
        cmbFacings.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFacings.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbFacings.Size = New System.Drawing.Size(66, 22)
        cmbFacings.TabIndex = 30
        '
        'LabelControl5
        '
        LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl5.Appearance.Options.UseFont = True
        LabelControl5.Location = New System.Drawing.Point(14, 59)
        LabelControl5.Name = "LabelControl5"
        LabelControl5.Size = New System.Drawing.Size(40, 14)
        LabelControl5.TabIndex = 25
        LabelControl5.Text = "Hems:"
        '
        'LabelControl6
        '
        LabelControl6.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl6.Appearance.Options.UseFont = True
        LabelControl6.Location = New System.Drawing.Point(13, 36)
        LabelControl6.Name = "LabelControl6"
        LabelControl6.Size = New System.Drawing.Size(52, 14)
        LabelControl6.TabIndex = 24
        LabelControl6.Text = "Facings:"
        '
        'LabelControl8
        '
        LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl8.Appearance.Options.UseFont = True
        LabelControl8.Location = New System.Drawing.Point(13, 12)
        LabelControl8.Name = "LabelControl8"
        LabelControl8.Size = New System.Drawing.Size(47, 14)
        LabelControl8.TabIndex = 23
        LabelControl8.Text = "Seams:"
        '
        'cmbSeams
        '
        cmbSeams.Location = New System.Drawing.Point(132, 9)
        cmbSeams.Name = "cmbSeams"
        cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSeams.Properties.Appearance.Options.UseFont = True
        cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSeams.Properties.DropDownRows = 15
        cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbSeams.Size = New System.Drawing.Size(66, 22)
        cmbSeams.TabIndex = 22
        '
        'GroupControl44
        '
        GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        GroupControl44.Appearance.Options.UseBackColor = True
        GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl44.AppearanceCaption.Options.UseFont = True
        GroupControl44.Controls.Add(XtraScrollableControl43)
        GroupControl44.Location = New System.Drawing.Point(17, 138)
        GroupControl44.Name = "GroupControl44"
        GroupControl44.Size = New System.Drawing.Size(215, 192)
        GroupControl44.TabIndex = 51
        GroupControl44.Text = "Ease Settings"
        '
        'XtraScrollableControl43
        '
        XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl43.Appearance.Options.UseBackColor = True
        XtraScrollableControl43.Controls.Add(Label1)
        XtraScrollableControl43.Controls.Add(LabelControl62)
        XtraScrollableControl43.Controls.Add(chkZeroEase)
        XtraScrollableControl43.Controls.Add(cmbCrotchEase)
        XtraScrollableControl43.Controls.Add(LabelControl64)
        XtraScrollableControl43.Controls.Add(cmbHipEase)
        XtraScrollableControl43.Controls.Add(cmbWaistEase)
        XtraScrollableControl43.Controls.Add(LabelControl68)
        XtraScrollableControl43.Controls.Add(LabelControl69)
        XtraScrollableControl43.Controls.Add(LabelControl70)
        XtraScrollableControl43.Controls.Add(cmbChestEase)
        XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl43.Location = New System.Drawing.Point(2, 22)
        XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl43.Name = "XtraScrollableControl43"
        XtraScrollableControl43.Size = New System.Drawing.Size(211, 168)
        XtraScrollableControl43.TabIndex = 0
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(37, 130)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(161, 31)
        Label1.TabIndex = 65
        Label1.Text = "Set ease to 0 when stretch selected"
        '
        'LabelControl62
        '
        LabelControl62.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl62.Appearance.Options.UseBackColor = True
        LabelControl62.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl62.Location = New System.Drawing.Point(31, 115)
        LabelControl62.Name = "LabelControl62"
        LabelControl62.Size = New System.Drawing.Size(131, 2)
        LabelControl62.TabIndex = 63
        '
        'chkZeroEase
        '
        chkZeroEase.EditValue = True
        chkZeroEase.Location = New System.Drawing.Point(16, 132)
        chkZeroEase.Name = "chkZeroEase"
        chkZeroEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkZeroEase.Properties.Appearance.Options.UseFont = True
        chkZeroEase.Properties.Caption = ""
        chkZeroEase.Size = New System.Drawing.Size(20, 19)
        chkZeroEase.TabIndex = 64
        chkZeroEase.TabStop = False
        chkZeroEase.Tag = "1"
        '
        'cmbCrotchEase
        '
        cmbCrotchEase.Location = New System.Drawing.Point(132, 81)
        cmbCrotchEase.Name = "cmbCrotchEase"
        cmbCrotchEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCrotchEase.Properties.Appearance.Options.UseFont = True
        cmbCrotchEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCrotchEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCrotchEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCrotchEase.Properties.DropDownRows = 15
        cmbCrotchEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCrotchEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbCrotchEase.Size = New System.Drawing.Size(67, 22)
        cmbCrotchEase.TabIndex = 33
        '
        'LabelControl64
        '
        LabelControl64.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl64.Appearance.Options.UseFont = True
        LabelControl64.Location = New System.Drawing.Point(15, 84)
        LabelControl64.Name = "LabelControl64"
        LabelControl64.Size = New System.Drawing.Size(81, 14)
        LabelControl64.TabIndex = 32
        LabelControl64.Text = "Crotch Ease:"
        '
        'cmbHipEase
        '
        cmbHipEase.Location = New System.Drawing.Point(132, 57)
        cmbHipEase.Name = "cmbHipEase"
        cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHipEase.Properties.Appearance.Options.UseFont = True
        cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipEase.Properties.DropDownRows = 15
        cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbHipEase.Size = New System.Drawing.Size(67, 22)
        cmbHipEase.TabIndex = 31
        '
        'cmbWaistEase
        '
        cmbWaistEase.Location = New System.Drawing.Point(132, 33)
        cmbWaistEase.Name = "cmbWaistEase"
        cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbWaistEase.Properties.Appearance.Options.UseFont = True
        cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbWaistEase.Properties.DropDownRows = 15
        cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbWaistEase.Size = New System.Drawing.Size(67, 22)
        cmbWaistEase.TabIndex = 30
        '
        'LabelControl68
        '
        LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl68.Appearance.Options.UseFont = True
        LabelControl68.Location = New System.Drawing.Point(15, 59)
        LabelControl68.Name = "LabelControl68"
        LabelControl68.Size = New System.Drawing.Size(60, 14)
        LabelControl68.TabIndex = 25
        LabelControl68.Text = "Hip Ease:"
        '
        'LabelControl69
        '
        LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl69.Appearance.Options.UseFont = True
        LabelControl69.Location = New System.Drawing.Point(14, 36)
        LabelControl69.Name = "LabelControl69"
        LabelControl69.Size = New System.Drawing.Size(76, 14)
        LabelControl69.TabIndex = 24
        LabelControl69.Text = "Waist Ease:"
        '
        'LabelControl70
        '
        LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl70.Appearance.Options.UseFont = True
        LabelControl70.Location = New System.Drawing.Point(14, 12)
        LabelControl70.Name = "LabelControl70"
        LabelControl70.Size = New System.Drawing.Size(77, 14)
        LabelControl70.TabIndex = 23
        LabelControl70.Text = "Chest Ease:"
        '
        'cmbChestEase
        '
        cmbChestEase.Location = New System.Drawing.Point(132, 9)
        cmbChestEase.Name = "cmbChestEase"
        cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbChestEase.Properties.Appearance.Options.UseFont = True
        cmbChestEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbChestEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbChestEase.Properties.DropDownRows = 15
        cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbChestEase.Size = New System.Drawing.Size(67, 22)
        cmbChestEase.TabIndex = 22
        '
        'GroupControl14
        '
        GroupControl14.Appearance.BackColor = System.Drawing.Color.White
        GroupControl14.Appearance.Options.UseBackColor = True
        GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl14.AppearanceCaption.Options.UseFont = True
        GroupControl14.Controls.Add(XtraScrollableControl13)
        GroupControl14.Location = New System.Drawing.Point(481, 150)
        GroupControl14.Name = "GroupControl14"
        GroupControl14.Size = New System.Drawing.Size(223, 123)
        GroupControl14.TabIndex = 47
        GroupControl14.Text = "Armhole Shape"
        '
        'XtraScrollableControl13
        '
        XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl13.Appearance.Options.UseBackColor = True
        XtraScrollableControl13.Controls.Add(seBArmLeftRight)
        XtraScrollableControl13.Controls.Add(seFArmLeftRight)
        XtraScrollableControl13.Controls.Add(LabelControl52)
        XtraScrollableControl13.Controls.Add(btnBArmReset)
        XtraScrollableControl13.Controls.Add(btnFArmReset)
        XtraScrollableControl13.Controls.Add(LabelControl51)
        XtraScrollableControl13.Controls.Add(LabelControl44)
        XtraScrollableControl13.Controls.Add(LabelControl42)
        XtraScrollableControl13.Controls.Add(seBArmUpDown)
        XtraScrollableControl13.Controls.Add(seFArmUpDown)
        XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl13.Location = New System.Drawing.Point(2, 22)
        XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl13.Name = "XtraScrollableControl13"
        XtraScrollableControl13.Size = New System.Drawing.Size(219, 99)
        XtraScrollableControl13.TabIndex = 0
        '
        'seBArmLeftRight
        '
        seBArmLeftRight.EditValue = CType(0, Decimal)
        seBArmLeftRight.Location = New System.Drawing.Point(126, 61)
        seBArmLeftRight.Name = "seBArmLeftRight"
        seBArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBArmLeftRight.Properties.Appearance.Options.UseFont = True
        seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seBArmLeftRight.Size = New System.Drawing.Size(57, 20)
        seBArmLeftRight.TabIndex = 132
        '
        'seFArmLeftRight
        '
        seFArmLeftRight.EditValue = CType(0, Decimal)
        seFArmLeftRight.Location = New System.Drawing.Point(126, 29)
        seFArmLeftRight.Name = "seFArmLeftRight"
        seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
    End Sub

End Class
