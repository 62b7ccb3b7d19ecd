Partial Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEthnic))
        XtraScrollableControl32.Controls.Add(Me.cmbPktBag)
        XtraScrollableControl32.Controls.Add(Me.LabelControl25)
        XtraScrollableControl32.Controls.Add(Me.LabelControl29)
        XtraScrollableControl32.Controls.Add(Me.LabelControl30)
        XtraScrollableControl32.Controls.Add(Me.cmbPktDepth)
        XtraScrollableControl32.Controls.Add(Me.cmbPktOpen)
        XtraScrollableControl32.Controls.Add(Me.LabelControl31)
        XtraScrollableControl32.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl32.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl32.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl32.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl32.Name = "XtraScrollableControl32"
        XtraScrollableControl32.Size = New System.Drawing.Size(192, 339)
        XtraScrollableControl32.TabIndex = 0
        optLPocket8.Location = New System.Drawing.Point(22, 96)
        optLPocket8.Name = "optLPocket8"
        optLPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket8.Properties.Appearance.Options.UseFont = True
        optLPocket8.Properties.Caption = "Slash"
        optLPocket8.Properties.CheckStyle = CType(-1, Global.DevExpress.XtraEditors.Controls.CheckStyles)
        optLPocket8.Properties.RadioGroupIndex = 1
        optLPocket8.Size = New System.Drawing.Size(105, 20)
        optLPocket8.TabIndex = 45
        optLPocket8.TabStop = False
        optLPocket8.Tag = "8"
        optLPocket3.Location = New System.Drawing.Point(22, 124)
        optLPocket3.Name = "optLPocket3"
        optLPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket3.Properties.Appearance.Options.UseFont = True
        optLPocket3.Properties.Caption = "Inseam"
        optLPocket3.Properties.CheckStyle = CType(-1, Global.DevExpress.XtraEditors.Controls.CheckStyles)
        optLPocket3.Properties.RadioGroupIndex = 1
        optLPocket3.Size = New System.Drawing.Size(105, 20)
        optLPocket3.TabIndex = 41
        optLPocket3.TabStop = False
        optLPocket3.Tag = "3"
        optLPocket2.Location = New System.Drawing.Point(22, 68)
        optLPocket2.Name = "optLPocket2"
        optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket2.Properties.Appearance.Options.UseFont = True
        optLPocket2.Properties.Caption = "Welt"
        optLPocket2.Properties.CheckStyle = CType(-1, Global.DevExpress.XtraEditors.Controls.CheckStyles)
        optLPocket2.Properties.RadioGroupIndex = 1
        optLPocket2.Size = New System.Drawing.Size(105, 20)
        optLPocket2.TabIndex = 37
        optLPocket2.TabStop = False
        optLPocket2.Tag = "2"
        optLPocket1.Location = New System.Drawing.Point(22, 40)
        optLPocket1.Name = "optLPocket1"
        optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket1.Properties.Appearance.Options.UseFont = True
        optLPocket1.Properties.Caption = "Zip Pouch"
        optLPocket1.Properties.CheckStyle = CType(-1, Global.DevExpress.XtraEditors.Controls.CheckStyles)
        optLPocket1.Properties.RadioGroupIndex = 1
        optLPocket1.Size = New System.Drawing.Size(105, 20)
        optLPocket1.TabIndex = 36
        optLPocket1.TabStop = False
        optLPocket1.Tag = "1"
        optLPocket0.EditValue = True
        optLPocket0.Location = New System.Drawing.Point(22, 12)
        optLPocket0.Name = "optLPocket0"
        optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket0.Properties.Appearance.Options.UseFont = True
        optLPocket0.Properties.Caption = "No Pocket"
        optLPocket0.Properties.CheckStyle = CType(-1, Global.DevExpress.XtraEditors.Controls.CheckStyles)
        optLPocket0.Properties.RadioGroupIndex = 1
        optLPocket0.Size = New System.Drawing.Size(105, 20)
        optLPocket0.TabIndex = 35
        optLPocket0.Tag = "0"
        cmbLPocketHeight.Enabled = False
        cmbLPocketHeight.Location = New System.Drawing.Point(115, 183)
        cmbLPocketHeight.Name = "cmbLPocketHeight"
        cmbLPocketHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLPocketHeight.Properties.DropDownRows = 15
        cmbLPocketHeight.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        cmbLPocketHeight.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLPocketHeight.Size = New System.Drawing.Size(63, 22)
        cmbLPocketHeight.TabIndex = 23
        LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl28.Appearance.Options.UseBackColor = True
        LabelControl28.Appearance.Options.UseFont = True
        LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl28.Location = New System.Drawing.Point(21, 165)
        LabelControl28.Name = "LabelControl28"
        LabelControl28.Size = New System.Drawing.Size(150, 2)
        LabelControl28.TabIndex = 22
        LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl32.Appearance.Options.UseFont = True
        LabelControl32.Location = New System.Drawing.Point(21, 301)
        LabelControl32.Name = "LabelControl32"
        LabelControl32.Size = New System.Drawing.Size(74, 16)
        LabelControl32.TabIndex = 33
        LabelControl32.Text = "Bag Depth:"
        cmbPktBag.Enabled = False
        cmbPktBag.Location = New System.Drawing.Point(115, 298)
        cmbPktBag.Name = "cmbPktBag"
        cmbPktBag.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktBag.Properties.Appearance.Options.UseFont = True
        cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktBag.Properties.DropDownRows = 15
        cmbPktBag.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        cmbPktBag.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktBag.Size = New System.Drawing.Size(63, 22)
        cmbPktBag.TabIndex = 32
        LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl25.Appearance.Options.UseFont = True
        LabelControl25.Location = New System.Drawing.Point(21, 186)
        LabelControl25.Name = "LabelControl25"
        LabelControl25.Size = New System.Drawing.Size(48, 16)
        LabelControl25.TabIndex = 26
        LabelControl25.Text = "Height:"
        LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl29.Appearance.Options.UseFont = True
        LabelControl29.Location = New System.Drawing.Point(21, 241)
        LabelControl29.Name = "LabelControl29"
        LabelControl29.Size = New System.Drawing.Size(59, 16)
        LabelControl29.TabIndex = 31
        LabelControl29.Text = "Opening:"
        LabelControl30.Location = New System.Drawing.Point(21, 271)
        LabelControl30.Name = "LabelControl30"
        LabelControl30.Size = New System.Drawing.Size(33, 13)
        LabelControl30.TabIndex = 30
        LabelControl30.Text = "Depth:"
        cmbPktDepth.Enabled = False
        cmbPktDepth.Location = New System.Drawing.Point(115, 268)
        cmbPktDepth.Name = "cmbPktDepth"
        cmbPktDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktDepth.Properties.Appearance.Options.UseFont = True
        cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktDepth.Properties.DropDownRows = 15
        cmbPktDepth.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        cmbPktDepth.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktDepth.Size = New System.Drawing.Size(63, 22)
        cmbPktDepth.TabIndex = 29
        cmbPktOpen.Enabled = False
        cmbPktOpen.Location = New System.Drawing.Point(115, 238)
        cmbPktOpen.Name = "cmbPktOpen"
        cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktOpen.Properties.Appearance.Options.UseFont = True
        cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktOpen.Properties.DropDownRows = 15
        cmbPktOpen.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        cmbPktOpen.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktOpen.Size = New System.Drawing.Size(63, 22)
        cmbPktOpen.TabIndex = 28
        LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl31.Appearance.Options.UseBackColor = True
        LabelControl31.Appearance.Options.UseFont = True
        LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl31.Location = New System.Drawing.Point(21, 221)
        LabelControl31.Name = "LabelControl31"
        LabelControl31.Size = New System.Drawing.Size(150, 2)
        LabelControl31.TabIndex = 27
        optLPocket4.Location = New System.Drawing.Point(718, 204)
        optLPocket4.Name = "optLPocket4"
        optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket4.Properties.Appearance.Options.UseFont = True
        optLPocket4.Properties.Caption = "Control"
        optLPocket4.Properties.CheckStyle = CType(-1, Global.DevExpress.XtraEditors.Controls.CheckStyles)
        optLPocket4.Properties.RadioGroupIndex = 1
        optLPocket4.Size = New System.Drawing.Size(105, 20)
        optLPocket4.TabIndex = 42
        optLPocket4.TabStop = False
        optLPocket4.Tag = "4"
        optLPocket4.Visible = False
        optLPocket5.Location = New System.Drawing.Point(718, 229)
        optLPocket5.Name = "optLPocket5"
        optLPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket5.Properties.Appearance.Options.UseFont = True
        optLPocket5.Properties.Caption = "Trouser"
        optLPocket5.Properties.CheckStyle = CType(-1, Global.DevExpress.XtraEditors.Controls.CheckStyles)
        optLPocket5.Properties.RadioGroupIndex = 1
        optLPocket5.Size = New System.Drawing.Size(105, 20)
        optLPocket5.TabIndex = 43
        optLPocket5.TabStop = False
        optLPocket5.Tag = "5"
        optLPocket5.Visible = False
        optLPocket6.Location = New System.Drawing.Point(718, 304)
        optLPocket6.Name = "optLPocket6"
        optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket6.Properties.Appearance.Options.UseFont = True
        optLPocket6.Properties.Caption = "Western"
        optLPocket6.Properties.CheckStyle = CType(-1, Global.DevExpress.XtraEditors.Controls.CheckStyles)
        optLPocket6.Properties.RadioGroupIndex = 1
        optLPocket6.Size = New System.Drawing.Size(105, 20)
        optLPocket6.TabIndex = 39
        optLPocket6.TabStop = False
        optLPocket6.Tag = "6"
        optLPocket6.Visible = False
        optLPocket7.Location = New System.Drawing.Point(718, 254)
        optLPocket7.Name = "optLPocket7"
        optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket7.Properties.Appearance.Options.UseFont = True
        optLPocket7.Properties.Caption = "Scoop"
        optLPocket7.Properties.CheckStyle = CType(-1, Global.DevExpress.XtraEditors.Controls.CheckStyles)
        optLPocket7.Properties.RadioGroupIndex = 1
        optLPocket7.Size = New System.Drawing.Size(105, 20)
        optLPocket7.TabIndex = 40
        optLPocket7.TabStop = False
        optLPocket7.Tag = "7"
        optLPocket7.Visible = False
        tabSettings.AutoScroll = True
        tabSettings.Controls.Add(Me.GroupControl13)
        tabSettings.Controls.Add(Me.grpPantSettings)
        tabSettings.Controls.Add(Me.GroupControl19)
        tabSettings.Controls.Add(Me.GroupControl14)
        tabSettings.Controls.Add(Me.GroupControl44)
        tabSettings.Controls.Add(Me.GroupControl43)
        tabSettings.Controls.Add(Me.GroupControl45)
        tabSettings.Controls.Add(Me.GroupControl8)
        tabSettings.Controls.Add(Me.GroupControl38)
        tabSettings.Controls.Add(Me.GroupControl42)
        tabSettings.Controls.Add(Me.GroupControl46)
        tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        tabSettings.Name = "tabSettings"
        tabSettings.Size = New System.Drawing.Size(1078, 706)
        tabSettings.Text = "Settings"
        GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        GroupControl13.Appearance.Options.UseBackColor = True
        GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl13.AppearanceCaption.Options.UseFont = True
        GroupControl13.Controls.Add(Me.XtraScrollableControl15)
        GroupControl13.Location = New System.Drawing.Point(281, 610)
        GroupControl13.Name = "GroupControl13"
        GroupControl13.Size = New System.Drawing.Size(244, 72)
        GroupControl13.TabIndex = 140
        GroupControl13.Text = "Stretch Type"
        XtraScrollableControl15.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl15.Appearance.Options.UseBackColor = True
        XtraScrollableControl15.Controls.Add(Me.cmbStretch)
        XtraScrollableControl15.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl15.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl15.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl15.Name = "XtraScrollableControl15"
        XtraScrollableControl15.Size = New System.Drawing.Size(240, 47)
        XtraScrollableControl15.TabIndex = 0
        cmbStretch.Location = New System.Drawing.Point(21, 8)
        cmbStretch.Name = "cmbStretch"
        cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbStretch.Properties.Appearance.Options.UseFont = True
        cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbStretch.Properties.DropDownRows = 15
        cmbStretch.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        cmbStretch.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbStretch.Size = New System.Drawing.Size(194, 22)
        cmbStretch.TabIndex = 34
        grpPantSettings.Appearance.BackColor = System.Drawing.Color.White
        grpPantSettings.Appearance.Options.UseBackColor = True
        grpPantSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpPantSettings.AppearanceCaption.Options.UseFont = True
        grpPantSettings.Controls.Add(Me.XtraScrollableControl20)
        grpPantSettings.Location = New System.Drawing.Point(544, 424)
        grpPantSettings.Name = "grpPantSettings"
        grpPantSettings.Size = New System.Drawing.Size(253, 186)
        grpPantSettings.TabIndex = 27
        grpPantSettings.Text = "Pant Settings"
        XtraScrollableControl20.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl20.Appearance.Options.UseBackColor = True
        XtraScrollableControl20.Controls.Add(Me.cmbWaistband)
        XtraScrollableControl20.Controls.Add(Me.LabelControl19)
        XtraScrollableControl20.Controls.Add(Me.cmbKneeDepth)
        XtraScrollableControl20.Controls.Add(Me.cmbHemCir)
        XtraScrollableControl20.Controls.Add(Me.LabelControl21)
        XtraScrollableControl20.Controls.Add(Me.LabelControl27)
        XtraScrollableControl20.Controls.Add(Me.LabelControl41)
        XtraScrollableControl20.Controls.Add(Me.cmbPantLength)
        XtraScrollableControl20.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl20.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl20.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl20.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl20.Name = "XtraScrollableControl20"
        XtraScrollableControl20.Size = New System.Drawing.Size(249, 161)
        XtraScrollableControl20.TabIndex = 0
        cmbWaistband.Location = New System.Drawing.Point(161, 113)
        cmbWaistband.Name = "cmbWaistband"
        cmbWaistband.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbWaistband.Properties.Appearance.Options.UseFont = True
        cmbWaistband.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbWaistband.Properties.AppearanceDropDown.Options.UseFont = True
        cmbWaistband.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbWaistband.Properties.DropDownRows = 15
        cmbWaistband.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        cmbWaistband.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbWaistband.Size = New System.Drawing.Size(63, 22)
        cmbWaistband.TabIndex = 85
        LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl19.Appearance.Options.UseFont = True
        LabelControl19.Location = New System.Drawing.Point(19, 117)
        LabelControl19.Name = "LabelControl19"
        LabelControl19.Size = New System.Drawing.Size(108, 16)
        LabelControl19.TabIndex = 84
        LabelControl19.Text = "Waistline Width:"
        cmbKneeDepth.Location = New System.Drawing.Point(161, 79)
        cmbKneeDepth.Name = "cmbKneeDepth"
        cmbKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKneeDepth.Properties.Appearance.Options.UseFont = True
        cmbKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKneeDepth.Properties.DropDownRows = 15
        cmbKneeDepth.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        cmbKneeDepth.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKneeDepth.Size = New System.Drawing.Size(63, 22)
        cmbKneeDepth.TabIndex = 45
        cmbHemCir.Location = New System.Drawing.Point(162, 46)
        cmbHemCir.Name = "cmbHemCir"
        cmbHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHemCir.Properties.Appearance.Options.UseFont = True
        cmbHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHemCir.Properties.DropDownRows = 15
        cmbHemCir.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        cmbHemCir.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHemCir.Size = New System.Drawing.Size(63, 22)
        cmbHemCir.TabIndex = 43
        LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl21.Appearance.Options.UseFont = True
        LabelControl21.Location = New System.Drawing.Point(19, 82)
        LabelControl21.Name = "LabelControl21"
        LabelControl21.Size = New System.Drawing.Size(76, 16)
        LabelControl21.TabIndex = 42
        LabelControl21.Text = "Knee Depth"
        LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl27.Appearance.Options.UseFont = True
        LabelControl27.Location = New System.Drawing.Point(18, 49)
        LabelControl27.Name = "LabelControl27"
        LabelControl27.Size = New System.Drawing.Size(83, 16)
        LabelControl27.TabIndex = 40
        LabelControl27.Text = "Hem Circum:"
        LabelControl41.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl41.Appearance.Options.UseFont = True
        LabelControl41.Location = New System.Drawing.Point(18, 17)
        LabelControl41.Name = "LabelControl41"
        LabelControl41.Size = New System.Drawing.Size(103, 16)
        LabelControl41.TabIndex = 39
        LabelControl41.Text = "Inseam Length:"
        cmbPantLength.Location = New System.Drawing.Point(162, 14)
        cmbPantLength.Name = "cmbPantLength"
        cmbPantLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPantLength.Properties.Appearance.Options.UseFont = True
        cmbPantLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPantLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPantLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPantLength.Properties.DropDownRows = 15
        cmbPantLength.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        cmbPantLength.Properties.TextEditStyle = Global.DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPantLength.Size = New System.Drawing.Size(63, 22)
        cmbPantLength.TabIndex = 38
        GroupControl19.Appearance.BackColor = System.Drawing.Color.White
        GroupControl19.Appearance.Options.UseBackColor = True
        GroupControl19.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl19.AppearanceCaption.Options.UseFont = True
        GroupControl19.Controls.Add(Me.XtraScrollableControl42)
        GroupControl19.Location = New System.Drawing.Point(544, 14)
        GroupControl19.Name = "GroupControl19"
        GroupControl19.Size = New System.Drawing.Size(253, 126)
        GroupControl19.TabIndex = 137
        GroupControl19.Text = "Armhole Shape"
        XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl42.Appearance.Options.UseBackColor = True
        XtraScrollableControl42.Controls.Add(Me.seBArmLeftRight)
        XtraScrollableControl42.Controls.Add(Me.seFArmLeftRight)
        XtraScrollableControl42.Controls.Add(Me.LabelControl56)
        XtraScrollableControl42.Controls.Add(Me.btnBArmReset)
        XtraScrollableControl42.Controls.Add(Me.btnFArmReset)
        XtraScrollableControl42.Controls.Add(Me.LabelControl57)
        XtraScrollableControl42.Controls.Add(Me.LabelControl58)
        XtraScrollableControl42.Controls.Add(Me.LabelControl59)
        XtraScrollableControl42.Controls.Add(Me.seBArmUpDown)
        XtraScrollableControl42.Controls.Add(Me.seFArmUpDown)
        XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl42.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl42.Name = "XtraScrollableControl42"
        XtraScrollableControl42.Size = New System.Drawing.Size(249, 101)
        XtraScrollableControl42.TabIndex = 0
        seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBArmLeftRight.Location = New System.Drawing.Point(146, 62)
        seBArmLeftRight.Name = "seBArmLeftRight"
        seBArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBArmLeftRight.Properties.Appearance.Options.UseFont = True
        seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmLeftRight.Properties.SpinStyle = Global.DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seBArmLeftRight.Size = New System.Drawing.Size(65, 22)
        seBArmLeftRight.TabIndex = 132
        seFArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFArmLeftRight.Location = New System.Drawing.Point(146, 34)
        seFArmLeftRight.Name = "seFArmLeftRight"
        seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmLeftRight.Properties.SpinStyle = Global.DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seFArmLeftRight.Size = New System.Drawing.Size(65, 22)
        seFArmLeftRight.TabIndex = 132
        LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl56.Appearance.Options.UseFont = True
        LabelControl56.Location = New System.Drawing.Point(149, 7)
        LabelControl56.Name = "LabelControl56"
        LabelControl56.Size = New System.Drawing.Size(65, 16)
        LabelControl56.TabIndex = 31
        LabelControl56.Text = "Left/Right"
        btnBArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnBArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnBArmReset.Appearance.Options.UseBackColor = True
        btnBArmReset.Appearance.Options.UseFont = True
        btnBArmReset.AutoSize = True
        btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), System.Drawing.Image)
        btnBArmReset.Location = New System.Drawing.Point(214, 60)
        btnBArmReset.Name = "btnBArmReset"
        btnBArmReset.Size = New System.Drawing.Size(24, 22)
        btnBArmReset.TabIndex = 47
        btnFArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnFArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFArmReset.Appearance.Options.UseBackColor = True
        btnFArmReset.Appearance.Options.UseFont = True
        btnFArmReset.AutoSize = True
        btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), System.Drawing.Image)
        btnFArmReset.Location = New System.Drawing.Point(214, 32)
        btnFArmReset.Name = "btnFArmReset"
        btnFArmReset.Size = New System.Drawing.Size(24, 22)
        btnFArmReset.TabIndex = 47
        LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl57.Appearance.Options.UseFont = True
        LabelControl57.Location = New System.Drawing.Point(63, 7)
        LabelControl57.Name = "LabelControl57"
        LabelControl57.Size = New System.Drawing.Size(59, 16)
        LabelControl57.TabIndex = 31
        LabelControl57.Text = "Up/Down"
        LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl58.Appearance.Options.UseFont = True
        LabelControl58.Location = New System.Drawing.Point(13, 37)
        LabelControl58.Name = "LabelControl58"
        LabelControl58.Size = New System.Drawing.Size(41, 16)
        LabelControl58.TabIndex = 31
        LabelControl58.Text = "Front:"
        LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl59.Appearance.Options.UseFont = True
        LabelControl59.Location = New System.Drawing.Point(13, 62)
        LabelControl59.Name = "LabelControl59"
        LabelControl59.Size = New System.Drawing.Size(37, 16)
        LabelControl59.TabIndex = 30
        LabelControl59.Text = "Back:"
        seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBArmUpDown.Location = New System.Drawing.Point(68, 62)
        seBArmUpDown.Name = "seBArmUpDown"
        seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBArmUpDown.Properties.Appearance.Options.UseFont = True
        seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmUpDown.Size = New System.Drawing.Size(55, 22)
        seBArmUpDown.TabIndex = 132
        seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFArmUpDown.Location = New System.Drawing.Point(68, 34)
        seFArmUpDown.MenuManager = Me.barTools
        seFArmUpDown.Name = "seFArmUpDown"
        seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFArmUpDown.Properties.Appearance.Options.UseFont = True
        seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmUpDown.Size = New System.Drawing.Size(55, 22)
        seFArmUpDown.TabIndex = 132
        barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("View", New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        barTools.DockControls.Add(Me.barDockControlTop)
        barTools.DockControls.Add(Me.barDockControlBottom)
        barTools.DockControls.Add(Me.barDockControlLeft)
        barTools.DockControls.Add(Me.barDockControlRight)
        barTools.Form = Me
        barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbDecimal, Me.tbEase, Me.tbView, Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbGuideSheet, Me.tbSloper, Me.tbSave, Me.tbPrint, Me.tbHelp, Me.tbCalc})
        barTools.MaxItemId = 28
        barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        Bar1.BarName = "barTools"
        Bar1.DockCol = 0
        Bar1.DockRow = 0
        Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHome, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCharts, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDefaults, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGuideSheet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSloper, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbView, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCalc, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Bar1.OptionsBar.AllowQuickCustomization = False
        Bar1.OptionsBar.DisableClose = True
        Bar1.OptionsBar.DisableCustomization = True
        Bar1.OptionsBar.DrawDragBorder = False
        Bar1.OptionsBar.UseWholeRow = True
        Bar1.Text = "Tools"
        tbHome.Caption = "Home"
        tbHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbHome.Id = 6
        tbHome.ImageOptions.Image = CType(resources.GetObject("tbHome.ImageOptions.Image"), System.Drawing.Image)
        tbHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        tbHome.ItemAppearance.Normal.Options.UseFont = True
        tbHome.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        tbHome.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbHome.Name = "tbHome"
        tbHome.Tag = "tbHome"
        tbCharts.Caption = "Charts"
        tbCharts.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbCharts.Id = 7
        tbCharts.ImageOptions.Image = CType(resources.GetObject("tbCharts.ImageOptions.Image"), System.Drawing.Image)
        tbCharts.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        tbCharts.ItemAppearance.Normal.Options.UseFont = True
        tbCharts.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        tbCharts.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbCharts.Name = "tbCharts"
        tbCharts.Tag = "tbCharts"
        tbDefaults.Caption = "Defaults"
        tbDefaults.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbDefaults.Id = 8
        tbDefaults.ImageOptions.Image = CType(resources.GetObject("tbDefaults.ImageOptions.Image"), System.Drawing.Image)
        tbDefaults.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        tbDefaults.ItemAppearance.Normal.Options.UseFont = True
        tbDefaults.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        tbDefaults.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbDefaults.Name = "tbDefaults"
    End Sub

End Class
