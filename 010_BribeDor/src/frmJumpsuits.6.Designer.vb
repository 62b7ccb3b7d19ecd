Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(15, 17)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl13.TabIndex = 36
        Me.LabelControl13.Text = "Cap Ease:"
        Me.cmbSleeveCapHeight.Enabled = False
        Me.cmbSleeveCapHeight.Location = New System.Drawing.Point(118, 94)
        Me.cmbSleeveCapHeight.Name = "cmbSleeveCapHeight"
        Me.cmbSleeveCapHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveCapHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCapHeight.Properties.DropDownRows = 15
        Me.cmbSleeveCapHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCapHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCapHeight.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleeveCapHeight.TabIndex = 34
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(15, 97)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl11.TabIndex = 28
        Me.LabelControl11.Text = "Cap Height:"
        Me.grpSlvSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvSettings.Appearance.Options.UseBackColor = True
        Me.grpSlvSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSlvSettings.Controls.Add(Me.XtraScrollableControl24)
        Me.grpSlvSettings.Location = New System.Drawing.Point(622, 15)
        Me.grpSlvSettings.Name = "grpSlvSettings"
        Me.grpSlvSettings.Size = New System.Drawing.Size(199, 360)
        Me.grpSlvSettings.TabIndex = 10
        Me.grpSlvSettings.Text = "Settings"
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleevePleatWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveFlare)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowCir)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHemWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHemCir)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffLength)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveLength)
        Me.XtraScrollableControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl24.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl24.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl24.Name = "XtraScrollableControl24"
        Me.XtraScrollableControl24.Size = New System.Drawing.Size(195, 335)
        Me.XtraScrollableControl24.TabIndex = 0
        Me.cmbSleevePleatWidth.Enabled = False
        Me.cmbSleevePleatWidth.Location = New System.Drawing.Point(118, 205)
        Me.cmbSleevePleatWidth.Name = "cmbSleevePleatWidth"
        Me.cmbSleevePleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleevePleatWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleevePleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleevePleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleevePleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleevePleatWidth.Properties.DropDownRows = 15
        Me.cmbSleevePleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleevePleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleevePleatWidth.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleevePleatWidth.TabIndex = 35
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(11, 267)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl3.TabIndex = 21
        Me.LabelControl3.Text = "Cuff Length:"
        Me.cmbSleeveFlare.Enabled = False
        Me.cmbSleeveFlare.Location = New System.Drawing.Point(118, 175)
        Me.cmbSleeveFlare.Name = "cmbSleeveFlare"
        Me.cmbSleeveFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveFlare.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveFlare.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveFlare.Properties.DropDownRows = 15
        Me.cmbSleeveFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveFlare.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleeveFlare.TabIndex = 34
        Me.cmbSleeveElbowCir.Enabled = False
        Me.cmbSleeveElbowCir.Location = New System.Drawing.Point(118, 140)
        Me.cmbSleeveElbowCir.Name = "cmbSleeveElbowCir"
        Me.cmbSleeveElbowCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveElbowCir.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowCir.Properties.DropDownRows = 15
        Me.cmbSleeveElbowCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowCir.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleeveElbowCir.TabIndex = 33
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(14, 302)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl2.TabIndex = 20
        Me.LabelControl2.Text = "Cuff Width:"
        Me.cmbSleeveElbowDepth.Enabled = False
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(118, 112)
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveElbowDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveElbowDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowDepth.Properties.DropDownRows = 15
        Me.cmbSleeveElbowDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowDepth.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleeveElbowDepth.TabIndex = 32
        Me.cmbSleeveHemWidth.Enabled = False
        Me.cmbSleeveHemWidth.Location = New System.Drawing.Point(118, 76)
        Me.cmbSleeveHemWidth.Name = "cmbSleeveHemWidth"
        Me.cmbSleeveHemWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveHemWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHemWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveHemWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveHemWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHemWidth.Properties.DropDownRows = 15
        Me.cmbSleeveHemWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHemWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveHemWidth.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleeveHemWidth.TabIndex = 31
        Me.cmbSleeveCuffWidth.Location = New System.Drawing.Point(118, 299)
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveCuffWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveCuffWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffWidth.Properties.DropDownRows = 15
        Me.cmbSleeveCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffWidth.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleeveCuffWidth.TabIndex = 19
        Me.cmbSleeveHemCir.Enabled = False
        Me.cmbSleeveHemCir.Location = New System.Drawing.Point(118, 46)
        Me.cmbSleeveHemCir.Name = "cmbSleeveHemCir"
        Me.cmbSleeveHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveHemCir.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHemCir.Properties.DropDownRows = 15
        Me.cmbSleeveHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveHemCir.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleeveHemCir.TabIndex = 30
        Me.cmbSleeveCuffLength.Location = New System.Drawing.Point(118, 264)
        Me.cmbSleeveCuffLength.Name = "cmbSleeveCuffLength"
        Me.cmbSleeveCuffLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveCuffLength.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCuffLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCuffLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCuffLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffLength.Properties.DropDownRows = 15
        Me.cmbSleeveCuffLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffLength.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleeveCuffLength.TabIndex = 18
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(29, 243)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl1.TabIndex = 17
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(9, 205)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl10.TabIndex = 29
        Me.LabelControl10.Text = "Pleat Width:"
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(9, 175)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl9.TabIndex = 28
        Me.LabelControl9.Text = "Sleeve Flare"
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(9, 138)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl8.TabIndex = 27
        Me.LabelControl8.Text = "Elbow Circum:"
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(9, 112)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl7.TabIndex = 26
        Me.LabelControl7.Text = "Elbow Depth:"
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(9, 76)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(73, 16)
        Me.LabelControl6.TabIndex = 25
        Me.LabelControl6.Text = "Hem Allow:"
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(8, 46)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl5.TabIndex = 24
        Me.LabelControl5.Text = "Hem Circum:"
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(9, 16)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(100, 16)
        Me.LabelControl4.TabIndex = 23
        Me.LabelControl4.Text = "Sleeve Length:"
        Me.cmbSleeveLength.Enabled = False
        Me.cmbSleeveLength.Location = New System.Drawing.Point(118, 14)
        Me.cmbSleeveLength.Name = "cmbSleeveLength"
        Me.cmbSleeveLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveLength.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveLength.Properties.DropDownRows = 15
        Me.cmbSleeveLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveLength.Size = New System.Drawing.Size(61, 22)
        Me.cmbSleeveLength.TabIndex = 22
        Me.tabCollar.AutoScroll = True
        Me.tabCollar.Controls.Add(Me.GroupControl29)
        Me.tabCollar.Controls.Add(Me.grpCollarSettings)
        Me.tabCollar.Controls.Add(Me.GroupControl11)
        Me.tabCollar.Controls.Add(Me.GroupControl23)
        Me.tabCollar.Controls.Add(Me.grpCollarStyle)
        Me.tabCollar.Controls.Add(Me.grpCollarRoll)
        Me.tabCollar.Controls.Add(Me.grpCollarShawlNotch)
        Me.tabCollar.Controls.Add(Me.grpCollarNotch)
        Me.tabCollar.ImageOptions.Image = CType(resources.GetObject("tabCollar.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCollar.Name = "tabCollar"
        Me.tabCollar.Size = New System.Drawing.Size(838, 706)
        Me.tabCollar.Text = "Collar"
        Me.GroupControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl29.Appearance.Options.UseFont = True
        Me.GroupControl29.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl29.AppearanceCaption.Options.UseFont = True
        Me.GroupControl29.Controls.Add(Me.lstCollarStyles)
        Me.GroupControl29.Location = New System.Drawing.Point(20, 11)
        Me.GroupControl29.Name = "GroupControl29"
        Me.GroupControl29.Size = New System.Drawing.Size(152, 353)
        Me.GroupControl29.TabIndex = 364
        Me.GroupControl29.Text = "Collar Style"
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
        Me.lstCollarStyles.Size = New System.Drawing.Size(148, 328)
        Me.lstCollarStyles.TabIndex = 361
        Me.grpCollarSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarSettings.Appearance.Options.UseBackColor = True
        Me.grpCollarSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarSettings.AppearanceCaption.Options.UseFont = True
        Me.grpCollarSettings.Controls.Add(Me.XtraScrollableControl30)
        Me.grpCollarSettings.Location = New System.Drawing.Point(465, 11)
        Me.grpCollarSettings.Name = "grpCollarSettings"
        Me.grpCollarSettings.Size = New System.Drawing.Size(206, 545)
        Me.grpCollarSettings.TabIndex = 81
        Me.grpCollarSettings.Text = "Settings"
        Me.XtraScrollableControl30.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl30.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl40)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl51)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl62)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollarBandHeight)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbPeakDepth)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollarBandWidth)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchPoint)
        Me.XtraScrollableControl30.Controls.Add(Me.chkCollarBand)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbLapelAngle)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl16)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl17)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbLapelWidth)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollar)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchAngle)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl26)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl24)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchDepth)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl18)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl22)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl19)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl23)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl20)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollarSpread)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl21)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollarPoints)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl52)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl54)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchWidth)
        Me.XtraScrollableControl30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl30.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl30.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl30.Name = "XtraScrollableControl30"
        Me.XtraScrollableControl30.Size = New System.Drawing.Size(202, 520)
        Me.XtraScrollableControl30.TabIndex = 0
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl40.Appearance.Options.UseFont = True
        Me.LabelControl40.Appearance.Options.UseTextOptions = True
        Me.LabelControl40.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl40.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl40.Location = New System.Drawing.Point(11, 92)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(110, 37)
        Me.LabelControl40.TabIndex = 44
        Me.LabelControl40.Text = "Collar Width at Center Back:"
        Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl51.Appearance.Options.UseFont = True
        Me.LabelControl51.Location = New System.Drawing.Point(11, 226)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl51.TabIndex = 45
        Me.LabelControl51.Text = "Height at CB:"
        Me.LabelControl62.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl62.Appearance.Options.UseFont = True
        Me.LabelControl62.Location = New System.Drawing.Point(12, 197)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl62.TabIndex = 46
        Me.LabelControl62.Text = "Width at CB:"
        Me.cmbCollarBandHeight.Enabled = False
        Me.cmbCollarBandHeight.Location = New System.Drawing.Point(127, 223)
        Me.cmbCollarBandHeight.Name = "cmbCollarBandHeight"
        Me.cmbCollarBandHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarBandHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarBandHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandHeight.Properties.DropDownRows = 15
        Me.cmbCollarBandHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandHeight.TabIndex = 43
        Me.cmbPeakDepth.Location = New System.Drawing.Point(127, 480)
        Me.cmbPeakDepth.Name = "cmbPeakDepth"
        Me.cmbPeakDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPeakDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPeakDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPeakDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPeakDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPeakDepth.Properties.DropDownRows = 15
        Me.cmbPeakDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPeakDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPeakDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbPeakDepth.TabIndex = 35
        Me.cmbCollarBandWidth.Enabled = False
        Me.cmbCollarBandWidth.Location = New System.Drawing.Point(127, 194)
        Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        Me.cmbCollarBandWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandWidth.Properties.DropDownRows = 15
        Me.cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandWidth.TabIndex = 31
        Me.cmbNotchPoint.Location = New System.Drawing.Point(127, 368)
        Me.cmbNotchPoint.Name = "cmbNotchPoint"
        Me.cmbNotchPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchPoint.Properties.DropDownRows = 15
        Me.cmbNotchPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchPoint.TabIndex = 34
        Me.chkCollarBand.Enabled = False
        Me.chkCollarBand.Location = New System.Drawing.Point(19, 164)
        Me.chkCollarBand.Name = "chkCollarBand"
        Me.chkCollarBand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCollarBand.Properties.Appearance.Options.UseFont = True
        Me.chkCollarBand.Properties.Caption = "Collar Band"
        Me.chkCollarBand.Size = New System.Drawing.Size(136, 20)
        Me.chkCollarBand.TabIndex = 30
        Me.cmbLapelAngle.Location = New System.Drawing.Point(127, 452)
        Me.cmbLapelAngle.Name = "cmbLapelAngle"
        Me.cmbLapelAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLapelAngle.Properties.Appearance.Options.UseFont = True
        Me.cmbLapelAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLapelAngle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLapelAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLapelAngle.Properties.DropDownRows = 15
        Me.cmbLapelAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLapelAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLapelAngle.Size = New System.Drawing.Size(63, 22)
        Me.cmbLapelAngle.TabIndex = 33
        Me.LabelControl16.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseBackColor = True
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(33, 147)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl16.TabIndex = 29
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(30, 408)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl17.TabIndex = 29
        Me.cmbLapelWidth.Location = New System.Drawing.Point(127, 424)
        Me.cmbLapelWidth.Name = "cmbLapelWidth"
        Me.cmbLapelWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLapelWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbLapelWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLapelWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLapelWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLapelWidth.Properties.DropDownRows = 15
        Me.cmbLapelWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLapelWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLapelWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbLapelWidth.TabIndex = 32
        Me.cmbCollar.Location = New System.Drawing.Point(127, 101)
        Me.cmbCollar.Name = "cmbCollar"
        Me.cmbCollar.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollar.Properties.Appearance.Options.UseFont = True
        Me.cmbCollar.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollar.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollar.Properties.DropDownRows = 15
        Me.cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollar.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollar.TabIndex = 24
        Me.cmbNotchAngle.Location = New System.Drawing.Point(127, 341)
        Me.cmbNotchAngle.Name = "cmbNotchAngle"
        Me.cmbNotchAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchAngle.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchAngle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchAngle.Properties.DropDownRows = 15
        Me.cmbNotchAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchAngle.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchAngle.TabIndex = 31
        Me.LabelControl26.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseBackColor = True
    End Sub

End Class
