Partial Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.XtraScrollableControl22.Controls.Add(Me.LabelControl31)
        Me.XtraScrollableControl22.Controls.Add(Me.cmbSleeveHemWidth)
        Me.XtraScrollableControl22.Controls.Add(Me.LabelControl32)
        Me.XtraScrollableControl22.Controls.Add(Me.LabelControl34)
        Me.XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl22.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl22.Name = "XtraScrollableControl22"
        Me.XtraScrollableControl22.Size = New System.Drawing.Size(227, 216)
        Me.XtraScrollableControl22.TabIndex = 0
        '
        'cmbSleeveCapHeight
        '
        Me.cmbSleeveCapHeight.Location = New System.Drawing.Point(139, 38)
        Me.cmbSleeveCapHeight.Name = "cmbSleeveCapHeight"
        Me.cmbSleeveCapHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCapHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCapHeight.Properties.DropDownRows = 15
        Me.cmbSleeveCapHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCapHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCapHeight.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveCapHeight.TabIndex = 39
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(19, 41)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(75, 14)
        Me.LabelControl27.TabIndex = 38
        Me.LabelControl27.Text = "Cap Height:"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(46, 132)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl28.TabIndex = 19
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(19, 154)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(78, 14)
        Me.LabelControl29.TabIndex = 37
        Me.LabelControl29.Text = "Cuff Length:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(19, 180)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(71, 14)
        Me.LabelControl30.TabIndex = 36
        Me.LabelControl30.Text = "Cuff Width:"
        '
        'cmbSleeveCuffWidth
        '
        Me.cmbSleeveCuffWidth.Location = New System.Drawing.Point(139, 177)
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveCuffWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCuffWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffWidth.Properties.DropDownRows = 15
        Me.cmbSleeveCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffWidth.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveCuffWidth.TabIndex = 35
        '
        'cmbSleeveElbowDepth
        '
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(139, 70)
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveElbowDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowDepth.Properties.DropDownRows = 15
        Me.cmbSleeveElbowDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowDepth.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveElbowDepth.TabIndex = 32
        '
        'cmbSleeveElbowCir
        '
        Me.cmbSleeveElbowCir.Location = New System.Drawing.Point(139, 96)
        Me.cmbSleeveElbowCir.Name = "cmbSleeveElbowCir"
        Me.cmbSleeveElbowCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowCir.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowCir.Properties.DropDownRows = 15
        Me.cmbSleeveElbowCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowCir.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveElbowCir.TabIndex = 33
        '
        'cmbSleeveCuffLength
        '
        Me.cmbSleeveCuffLength.Location = New System.Drawing.Point(139, 150)
        Me.cmbSleeveCuffLength.Name = "cmbSleeveCuffLength"
        Me.cmbSleeveCuffLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCuffLength.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCuffLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCuffLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCuffLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffLength.Properties.DropDownRows = 15
        Me.cmbSleeveCuffLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffLength.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveCuffLength.TabIndex = 34
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.Location = New System.Drawing.Point(19, 73)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(85, 14)
        Me.LabelControl31.TabIndex = 26
        Me.LabelControl31.Text = "Elbow Depth:"
        '
        'cmbSleeveHemWidth
        '
        Me.cmbSleeveHemWidth.Location = New System.Drawing.Point(139, 12)
        Me.cmbSleeveHemWidth.Name = "cmbSleeveHemWidth"
        Me.cmbSleeveHemWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveHemWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHemWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveHemWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveHemWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHemWidth.Properties.DropDownRows = 15
        Me.cmbSleeveHemWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHemWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveHemWidth.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveHemWidth.TabIndex = 31
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(19, 99)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(89, 14)
        Me.LabelControl32.TabIndex = 27
        Me.LabelControl32.Text = "Elbow Circum:"
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Location = New System.Drawing.Point(19, 15)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(70, 14)
        Me.LabelControl34.TabIndex = 25
        Me.LabelControl34.Text = "Hem Allow:"
        '
        'GroupControl20
        '
        Me.GroupControl20.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl20.Appearance.Options.UseBackColor = True
        Me.GroupControl20.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl20.AppearanceCaption.Options.UseFont = True
        Me.GroupControl20.Controls.Add(Me.XtraScrollableControl20)
        Me.GroupControl20.Location = New System.Drawing.Point(519, 15)
        Me.GroupControl20.Name = "GroupControl20"
        Me.GroupControl20.Size = New System.Drawing.Size(209, 112)
        Me.GroupControl20.TabIndex = 131
        Me.GroupControl20.Text = "Pockets"
        '
        'XtraScrollableControl20
        '
        Me.XtraScrollableControl20.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl20.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl20.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl20.Controls.Add(Me.cmbPktBag)
        Me.XtraScrollableControl20.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl20.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl20.Controls.Add(Me.cmbPktDepth)
        Me.XtraScrollableControl20.Controls.Add(Me.cmbPktOpen)
        Me.XtraScrollableControl20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl20.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl20.Name = "XtraScrollableControl20"
        Me.XtraScrollableControl20.Size = New System.Drawing.Size(205, 87)
        Me.XtraScrollableControl20.TabIndex = 0
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(17, 58)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(71, 14)
        Me.LabelControl10.TabIndex = 33
        Me.LabelControl10.Text = "Bag Depth:"
        '
        'cmbPktBag
        '
        Me.cmbPktBag.Location = New System.Drawing.Point(114, 55)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        Me.cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(62, 22)
        Me.cmbPktBag.TabIndex = 32
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(17, 8)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(58, 14)
        Me.LabelControl12.TabIndex = 31
        Me.LabelControl12.Text = "Opening:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(17, 33)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(43, 14)
        Me.LabelControl15.TabIndex = 30
        Me.LabelControl15.Text = "Depth:"
        '
        'cmbPktDepth
        '
        Me.cmbPktDepth.Location = New System.Drawing.Point(114, 30)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(62, 22)
        Me.cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        Me.cmbPktOpen.Location = New System.Drawing.Point(114, 5)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(62, 22)
        Me.cmbPktOpen.TabIndex = 28
        '
        'GroupControl42
        '
        Me.GroupControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl42.Appearance.Options.UseBackColor = True
        Me.GroupControl42.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl42.AppearanceCaption.Options.UseFont = True
        Me.GroupControl42.Controls.Add(Me.XtraScrollableControl41)
        Me.GroupControl42.Location = New System.Drawing.Point(21, 358)
        Me.GroupControl42.Name = "GroupControl42"
        Me.GroupControl42.Size = New System.Drawing.Size(227, 162)
        Me.GroupControl42.TabIndex = 19
        Me.GroupControl42.Text = "Neckline Settings"
        '
        'XtraScrollableControl41
        '
        Me.XtraScrollableControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl41.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl41.Controls.Add(Me.cmbNeckPoint)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbNeckWidth)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbBNeckDepth)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl57)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl58)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl59)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl60)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbFNeckDepth)
        Me.XtraScrollableControl41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl41.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl41.Name = "XtraScrollableControl41"
        Me.XtraScrollableControl41.Size = New System.Drawing.Size(223, 137)
        Me.XtraScrollableControl41.TabIndex = 0
        '
        'cmbNeckPoint
        '
        Me.cmbNeckPoint.Location = New System.Drawing.Point(139, 73)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckPoint.Properties.DropDownRows = 15
        Me.cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckPoint.Size = New System.Drawing.Size(62, 22)
        Me.cmbNeckPoint.TabIndex = 32
        '
        'cmbNeckWidth
        '
        Me.cmbNeckWidth.Location = New System.Drawing.Point(139, 102)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckWidth.Properties.DropDownRows = 15
        Me.cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckWidth.Size = New System.Drawing.Size(62, 22)
        Me.cmbNeckWidth.TabIndex = 31
        '
        'cmbBNeckDepth
        '
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(139, 44)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBNeckDepth.Properties.DropDownRows = 15
        Me.cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBNeckDepth.Size = New System.Drawing.Size(62, 22)
        Me.cmbBNeckDepth.TabIndex = 30
        '
        'LabelControl57
        '
        Me.LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl57.Appearance.Options.UseFont = True
        Me.LabelControl57.Location = New System.Drawing.Point(16, 76)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(71, 14)
        Me.LabelControl57.TabIndex = 26
        Me.LabelControl57.Text = "Neck Point:"
        '
        'LabelControl58
        '
        Me.LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl58.Appearance.Options.UseFont = True
        Me.LabelControl58.Location = New System.Drawing.Point(16, 106)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(76, 14)
        Me.LabelControl58.TabIndex = 25
        Me.LabelControl58.Text = "Neck Width:"
        '
        'LabelControl59
        '
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl59.Appearance.Options.UseFont = True
        Me.LabelControl59.Location = New System.Drawing.Point(15, 47)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(110, 14)
        Me.LabelControl59.TabIndex = 24
        Me.LabelControl59.Text = "Back Neck Depth:"
        '
        'LabelControl60
        '
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl60.Appearance.Options.UseFont = True
        Me.LabelControl60.Location = New System.Drawing.Point(15, 18)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(114, 14)
        Me.LabelControl60.TabIndex = 23
        Me.LabelControl60.Text = "Front Neck Depth:"
        '
        'cmbFNeckDepth
        '
        Me.cmbFNeckDepth.EditValue = ""
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(139, 15)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFNeckDepth.Properties.DropDownRows = 15
        Me.cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFNeckDepth.Size = New System.Drawing.Size(62, 22)
        Me.cmbFNeckDepth.TabIndex = 22
        '
        'cmbTummyAdj
        '
        Me.cmbTummyAdj.Location = New System.Drawing.Point(603, 429)
        Me.cmbTummyAdj.Name = "cmbTummyAdj"
        Me.cmbTummyAdj.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbTummyAdj.Properties.Appearance.Options.UseFont = True
        Me.cmbTummyAdj.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbTummyAdj.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbTummyAdj.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTummyAdj.Properties.DropDownRows = 15
        Me.cmbTummyAdj.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbTummyAdj.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTummyAdj.Size = New System.Drawing.Size(65, 22)
        Me.cmbTummyAdj.TabIndex = 130
        Me.cmbTummyAdj.Visible = False
        '
        'GroupControl17
        '
        Me.GroupControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl17.Appearance.Options.UseBackColor = True
        Me.GroupControl17.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl17.AppearanceCaption.Options.UseFont = True
        Me.GroupControl17.Controls.Add(Me.XtraScrollableControl18)
        Me.GroupControl17.Location = New System.Drawing.Point(21, 15)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(227, 112)
        Me.GroupControl17.TabIndex = 50
        Me.GroupControl17.Text = "Allowances"
        '
        'XtraScrollableControl18
        '
        Me.XtraScrollableControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl18.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl18.Controls.Add(Me.cmbHem)
        Me.XtraScrollableControl18.Controls.Add(Me.cmbFacings)
        Me.XtraScrollableControl18.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl18.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl18.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl18.Controls.Add(Me.cmbSeams)
        Me.XtraScrollableControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl18.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl18.Name = "XtraScrollableControl18"
        Me.XtraScrollableControl18.Size = New System.Drawing.Size(223, 87)
        Me.XtraScrollableControl18.TabIndex = 0
        '
        'cmbHem
        '
        Me.cmbHem.Location = New System.Drawing.Point(139, 58)
        Me.cmbHem.Name = "cmbHem"
        Me.cmbHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHem.Properties.Appearance.Options.UseFont = True
        Me.cmbHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHem.Properties.DropDownRows = 15
        Me.cmbHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbHem.TabIndex = 31
        '
        'cmbFacings
        '
        Me.cmbFacings.Location = New System.Drawing.Point(139, 33)
        Me.cmbFacings.Name = "cmbFacings"
        Me.cmbFacings.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFacings.Properties.Appearance.Options.UseFont = True
        Me.cmbFacings.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFacings.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFacings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFacings.Properties.DropDownRows = 15
        Me.cmbFacings.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFacings.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFacings.Size = New System.Drawing.Size(62, 22)
        Me.cmbFacings.TabIndex = 30
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(16, 61)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(40, 14)
        Me.LabelControl5.TabIndex = 25
        Me.LabelControl5.Text = "Hems:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(15, 36)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(52, 14)
        Me.LabelControl6.TabIndex = 24
        Me.LabelControl6.Text = "Facings:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(15, 10)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(47, 14)
        Me.LabelControl8.TabIndex = 23
        Me.LabelControl8.Text = "Seams:"
        '
        'cmbSeams
        '
        Me.cmbSeams.Location = New System.Drawing.Point(139, 6)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSeams.Properties.Appearance.Options.UseFont = True
        Me.cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.DropDownRows = 15
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(62, 22)
        Me.cmbSeams.TabIndex = 22
        '
        'GroupControl44
        '
        Me.GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl44.Appearance.Options.UseBackColor = True
        Me.GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl44.AppearanceCaption.Options.UseFont = True
        Me.GroupControl44.Controls.Add(Me.XtraScrollableControl43)
        Me.GroupControl44.Location = New System.Drawing.Point(21, 144)
        Me.GroupControl44.Name = "GroupControl44"
        Me.GroupControl44.Size = New System.Drawing.Size(227, 196)
        Me.GroupControl44.TabIndex = 51
        Me.GroupControl44.Text = "Ease Settings"
        '
        'XtraScrollableControl43
        '
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.cmbCrotchEase)
        Me.XtraScrollableControl43.Controls.Add(Me.Label1)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl62)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl64)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbHipEase)
        Me.XtraScrollableControl43.Controls.Add(Me.chkZeroEase)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbWaistEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl68)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl69)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl70)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbChestEase)
        Me.XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl43.Name = "XtraScrollableControl43"
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(223, 171)
        Me.XtraScrollableControl43.TabIndex = 0
        '
        'cmbCrotchEase
        '
        Me.cmbCrotchEase.Location = New System.Drawing.Point(139, 87)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCrotchEase.Properties.Appearance.Options.UseFont = True
        Me.cmbCrotchEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCrotchEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCrotchEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchEase.Properties.DropDownRows = 15
        Me.cmbCrotchEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCrotchEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchEase.Size = New System.Drawing.Size(62, 22)
        Me.cmbCrotchEase.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(55, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 33)
        Me.Label1.TabIndex = 376
        Me.Label1.Text = "Set ease to 0 when stretch selected"
        '
        'LabelControl62
        '
        Me.LabelControl62.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl62.Appearance.Options.UseBackColor = True
        Me.LabelControl62.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl62.Location = New System.Drawing.Point(37, 117)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl62.TabIndex = 374
        '
        'LabelControl64
        '
        Me.LabelControl64.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl64.Appearance.Options.UseFont = True
        Me.LabelControl64.Location = New System.Drawing.Point(14, 90)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(81, 14)
        Me.LabelControl64.TabIndex = 32
        Me.LabelControl64.Text = "Crotch Ease:"
        '
        'cmbHipEase
        '
        Me.cmbHipEase.Location = New System.Drawing.Point(139, 61)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipEase.Properties.Appearance.Options.UseFont = True
        Me.cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipEase.Properties.DropDownRows = 15
        Me.cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipEase.Size = New System.Drawing.Size(62, 22)
        Me.cmbHipEase.TabIndex = 31
        '
        'chkZeroEase
        '
        Me.chkZeroEase.EditValue = True
        Me.chkZeroEase.Location = New System.Drawing.Point(30, 132)
        Me.chkZeroEase.Name = "chkZeroEase"
        Me.chkZeroEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkZeroEase.Properties.Appearance.Options.UseFont = True
        Me.chkZeroEase.Properties.Caption = ""
        Me.chkZeroEase.Size = New System.Drawing.Size(23, 19)
        Me.chkZeroEase.TabIndex = 375
        Me.chkZeroEase.TabStop = False
        Me.chkZeroEase.Tag = "1"
        '
        'cmbWaistEase
        '
        Me.cmbWaistEase.Location = New System.Drawing.Point(139, 36)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistEase.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistEase.Properties.DropDownRows = 15
        Me.cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistEase.Size = New System.Drawing.Size(62, 22)
        Me.cmbWaistEase.TabIndex = 30
        '
        'LabelControl68
        '
        Me.LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl68.Appearance.Options.UseFont = True
        Me.LabelControl68.Location = New System.Drawing.Point(14, 64)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(60, 14)
        Me.LabelControl68.TabIndex = 25
        Me.LabelControl68.Text = "Hip Ease:"
        '
        'LabelControl69
        '
        Me.LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl69.Appearance.Options.UseFont = True
        Me.LabelControl69.Location = New System.Drawing.Point(13, 39)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(76, 14)
        Me.LabelControl69.TabIndex = 24
        Me.LabelControl69.Text = "Waist Ease:"
        '
        'LabelControl70
        '
        Me.LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl70.Appearance.Options.UseFont = True
        Me.LabelControl70.Location = New System.Drawing.Point(13, 13)
    End Sub

End Class
