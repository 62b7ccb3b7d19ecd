Partial Class frmShirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShirts))
        Me.cmbPktHeight5.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight5.Properties.DropDownRows = 15
        Me.cmbPktHeight5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktHeight5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbPktHeight5.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight5.TabIndex = 45
        Me.cmbPktHeight5.Tag = "5"
        Me.cmbPktWidth6.Enabled = False
        Me.cmbPktWidth6.Location = New System.Drawing.Point(248, 339)
        Me.cmbPktWidth6.Name = "cmbPktWidth6"
        Me.cmbPktWidth6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktWidth6.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth6.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth6.Properties.DropDownRows = 15
        Me.cmbPktWidth6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktWidth6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbPktWidth6.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth6.TabIndex = 50
        Me.cmbPktWidth6.Tag = "6"
        Me.LabelControl122.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl122.Appearance.Options.UseFont = True
        Me.LabelControl122.Location = New System.Drawing.Point(18, 263)
        Me.LabelControl122.Name = "LabelControl122"
        Me.LabelControl122.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl122.TabIndex = 47
        Me.LabelControl122.Text = "Flap 1:"
        Me.cmbPocket5.Location = New System.Drawing.Point(18, 282)
        Me.cmbPocket5.Name = "cmbPocket5"
        Me.cmbPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPocket5.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket5.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket5.Properties.DropDownRows = 25
        Me.cmbPocket5.Size = New System.Drawing.Size(126, 22)
        Me.cmbPocket5.TabIndex = 44
        Me.cmbPocket5.Tag = "5"
        Me.optLPocket5.Location = New System.Drawing.Point(423, 398)
        Me.optLPocket5.Name = "optLPocket5"
        Me.optLPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket5.Properties.Appearance.Options.UseFont = True
        Me.optLPocket5.Properties.Caption = "Trouser"
        Me.optLPocket5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket5.Properties.RadioGroupIndex = 1
        Me.optLPocket5.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket5.TabIndex = 43
        Me.optLPocket5.TabStop = False
        Me.optLPocket5.Tag = "5"
        Me.optLPocket5.Visible = False
        Me.GroupControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl33.Appearance.Options.UseBackColor = True
        Me.GroupControl33.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl33.AppearanceCaption.Options.UseFont = True
        Me.GroupControl33.Controls.Add(Me.XtraScrollableControl32)
        Me.GroupControl33.Location = New System.Drawing.Point(378, 11)
        Me.GroupControl33.Name = "GroupControl33"
        Me.GroupControl33.Size = New System.Drawing.Size(168, 322)
        Me.GroupControl33.TabIndex = 16
        Me.GroupControl33.Text = "Integrated Pocket"
        Me.XtraScrollableControl32.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl32.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket8)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket3)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket2)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket1)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket0)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbLPocketHeight)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl28)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl32)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktBag)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl25)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl29)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl30)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktDepth)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktOpen)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl31)
        Me.XtraScrollableControl32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl32.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl32.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl32.Name = "XtraScrollableControl32"
        Me.XtraScrollableControl32.Size = New System.Drawing.Size(164, 297)
        Me.XtraScrollableControl32.TabIndex = 0
        Me.optLPocket8.Location = New System.Drawing.Point(13, 83)
        Me.optLPocket8.Name = "optLPocket8"
        Me.optLPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket8.Properties.Appearance.Options.UseFont = True
        Me.optLPocket8.Properties.Caption = "Slash"
        Me.optLPocket8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket8.Properties.RadioGroupIndex = 1
        Me.optLPocket8.Size = New System.Drawing.Size(75, 20)
        Me.optLPocket8.TabIndex = 45
        Me.optLPocket8.TabStop = False
        Me.optLPocket8.Tag = "8"
        Me.optLPocket3.Location = New System.Drawing.Point(13, 108)
        Me.optLPocket3.Name = "optLPocket3"
        Me.optLPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket3.Properties.Appearance.Options.UseFont = True
        Me.optLPocket3.Properties.Caption = "Inseam"
        Me.optLPocket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket3.Properties.RadioGroupIndex = 1
        Me.optLPocket3.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket3.TabIndex = 41
        Me.optLPocket3.TabStop = False
        Me.optLPocket3.Tag = "3"
        Me.optLPocket2.Location = New System.Drawing.Point(13, 58)
        Me.optLPocket2.Name = "optLPocket2"
        Me.optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket2.Properties.Appearance.Options.UseFont = True
        Me.optLPocket2.Properties.Caption = "Welt"
        Me.optLPocket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket2.Properties.RadioGroupIndex = 1
        Me.optLPocket2.Size = New System.Drawing.Size(87, 20)
        Me.optLPocket2.TabIndex = 37
        Me.optLPocket2.TabStop = False
        Me.optLPocket2.Tag = "2"
        Me.optLPocket1.Location = New System.Drawing.Point(13, 33)
        Me.optLPocket1.Name = "optLPocket1"
        Me.optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket1.Properties.Appearance.Options.UseFont = True
        Me.optLPocket1.Properties.Caption = "Zip Pouch"
        Me.optLPocket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket1.Properties.RadioGroupIndex = 1
        Me.optLPocket1.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket1.TabIndex = 36
        Me.optLPocket1.TabStop = False
        Me.optLPocket1.Tag = "1"
        Me.optLPocket0.EditValue = True
        Me.optLPocket0.Location = New System.Drawing.Point(13, 8)
        Me.optLPocket0.Name = "optLPocket0"
        Me.optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket0.Properties.Appearance.Options.UseFont = True
        Me.optLPocket0.Properties.Caption = "No Pocket"
        Me.optLPocket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket0.Properties.RadioGroupIndex = 1
        Me.optLPocket0.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket0.TabIndex = 35
        Me.optLPocket0.Tag = "0"
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(95, 157)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.DropDownRows = 15
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(56, 22)
        Me.cmbLPocketHeight.TabIndex = 23
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl28.Location = New System.Drawing.Point(13, 146)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl28.TabIndex = 22
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(10, 254)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(95, 251)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        Me.cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbPktBag.Size = New System.Drawing.Size(56, 22)
        Me.cmbPktBag.TabIndex = 32
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(10, 160)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(10, 202)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        Me.LabelControl30.Location = New System.Drawing.Point(10, 228)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(95, 225)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbPktDepth.Size = New System.Drawing.Size(56, 22)
        Me.cmbPktDepth.TabIndex = 29
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(95, 199)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbPktOpen.Size = New System.Drawing.Size(56, 22)
        Me.cmbPktOpen.TabIndex = 28
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl31.Location = New System.Drawing.Point(13, 190)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl31.TabIndex = 27
        Me.optLPocket4.Location = New System.Drawing.Point(423, 373)
        Me.optLPocket4.Name = "optLPocket4"
        Me.optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket4.Properties.Appearance.Options.UseFont = True
        Me.optLPocket4.Properties.Caption = "Control"
        Me.optLPocket4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket4.Properties.RadioGroupIndex = 1
        Me.optLPocket4.Size = New System.Drawing.Size(87, 20)
        Me.optLPocket4.TabIndex = 42
        Me.optLPocket4.TabStop = False
        Me.optLPocket4.Tag = "4"
        Me.optLPocket4.Visible = False
        Me.optLPocket6.Location = New System.Drawing.Point(423, 473)
        Me.optLPocket6.Name = "optLPocket6"
        Me.optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket6.Properties.Appearance.Options.UseFont = True
        Me.optLPocket6.Properties.Caption = "Western"
        Me.optLPocket6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket6.Properties.RadioGroupIndex = 1
        Me.optLPocket6.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket6.TabIndex = 39
        Me.optLPocket6.TabStop = False
        Me.optLPocket6.Tag = "6"
        Me.optLPocket6.Visible = False
        Me.optLPocket7.Location = New System.Drawing.Point(423, 423)
        Me.optLPocket7.Name = "optLPocket7"
        Me.optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket7.Properties.Appearance.Options.UseFont = True
        Me.optLPocket7.Properties.Caption = "Scoop"
        Me.optLPocket7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket7.Properties.RadioGroupIndex = 1
        Me.optLPocket7.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket7.TabIndex = 40
        Me.optLPocket7.TabStop = False
        Me.optLPocket7.Tag = "7"
        Me.optLPocket7.Visible = False
        Me.optLPocket10.Location = New System.Drawing.Point(423, 498)
        Me.optLPocket10.Name = "optLPocket10"
        Me.optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket10.Properties.Appearance.Options.UseFont = True
        Me.optLPocket10.Properties.Caption = "Front Hip"
        Me.optLPocket10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket10.Properties.RadioGroupIndex = 1
        Me.optLPocket10.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket10.TabIndex = 38
        Me.optLPocket10.TabStop = False
        Me.optLPocket10.Tag = "10"
        Me.optLPocket10.Visible = False
        Me.tabSettings.AutoScroll = True
        Me.tabSettings.Controls.Add(Me.GroupControl25)
        Me.tabSettings.Controls.Add(Me.GroupControl12)
        Me.tabSettings.Controls.Add(Me.GroupControl14)
        Me.tabSettings.Controls.Add(Me.GroupControl38)
        Me.tabSettings.Controls.Add(Me.GroupControl4)
        Me.tabSettings.Controls.Add(Me.picBack)
        Me.tabSettings.Controls.Add(Me.picFront)
        Me.tabSettings.Controls.Add(Me.picStylePicFront)
        Me.tabSettings.Controls.Add(Me.picStylePicBack)
        Me.tabSettings.Controls.Add(Me.GroupControl47)
        Me.tabSettings.Controls.Add(Me.GroupControl44)
        Me.tabSettings.Controls.Add(Me.GroupControl43)
        Me.tabSettings.Controls.Add(Me.GroupControl45)
        Me.tabSettings.Controls.Add(Me.GroupControl46)
        Me.tabSettings.Controls.Add(Me.GroupControl42)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(882, 706)
        Me.tabSettings.Text = "Settings"
        Me.GroupControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl25.Appearance.Options.UseBackColor = True
        Me.GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl25.AppearanceCaption.Options.UseFont = True
        Me.GroupControl25.Controls.Add(Me.XtraScrollableControl39)
        Me.GroupControl25.Location = New System.Drawing.Point(505, 16)
        Me.GroupControl25.Name = "GroupControl25"
        Me.GroupControl25.Size = New System.Drawing.Size(226, 120)
        Me.GroupControl25.TabIndex = 150
        Me.GroupControl25.Text = "Neckline Shape"
        Me.XtraScrollableControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl39.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl39.Controls.Add(Me.seBNeckLeftRight)
        Me.XtraScrollableControl39.Controls.Add(Me.seFNeckLeftRight)
        Me.XtraScrollableControl39.Controls.Add(Me.LabelControl94)
        Me.XtraScrollableControl39.Controls.Add(Me.btnBNeckReset)
        Me.XtraScrollableControl39.Controls.Add(Me.btnFNeckReset)
        Me.XtraScrollableControl39.Controls.Add(Me.LabelControl108)
        Me.XtraScrollableControl39.Controls.Add(Me.LabelControl123)
        Me.XtraScrollableControl39.Controls.Add(Me.LabelControl124)
        Me.XtraScrollableControl39.Controls.Add(Me.seBNeckUpDown)
        Me.XtraScrollableControl39.Controls.Add(Me.seFNeckUpDown)
        Me.XtraScrollableControl39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl39.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl39.Name = "XtraScrollableControl39"
        Me.XtraScrollableControl39.Size = New System.Drawing.Size(222, 95)
        Me.XtraScrollableControl39.TabIndex = 0
        Me.seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckLeftRight.Location = New System.Drawing.Point(122, 59)
        Me.seBNeckLeftRight.Name = "seBNeckLeftRight"
        Me.seBNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        Me.seBNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seBNeckLeftRight.TabIndex = 132
        Me.seFNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckLeftRight.Location = New System.Drawing.Point(122, 31)
        Me.seFNeckLeftRight.Name = "seFNeckLeftRight"
        Me.seFNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        Me.seFNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seFNeckLeftRight.TabIndex = 132
        Me.LabelControl94.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl94.Appearance.Options.UseFont = True
        Me.LabelControl94.Location = New System.Drawing.Point(125, 6)
        Me.LabelControl94.Name = "LabelControl94"
        Me.LabelControl94.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl94.TabIndex = 31
        Me.LabelControl94.Text = "Left/Right"
        Me.btnBNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBNeckReset.Appearance.Options.UseBackColor = True
        Me.btnBNeckReset.Appearance.Options.UseFont = True
        Me.btnBNeckReset.AutoSize = True
        Me.btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBNeckReset.Location = New System.Drawing.Point(190, 57)
        Me.btnBNeckReset.Name = "btnBNeckReset"
        Me.btnBNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBNeckReset.TabIndex = 47
        Me.btnFNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFNeckReset.Appearance.Options.UseBackColor = True
        Me.btnFNeckReset.Appearance.Options.UseFont = True
        Me.btnFNeckReset.AutoSize = True
        Me.btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFNeckReset.Location = New System.Drawing.Point(190, 29)
        Me.btnFNeckReset.Name = "btnFNeckReset"
        Me.btnFNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFNeckReset.TabIndex = 47
        Me.LabelControl108.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl108.Appearance.Options.UseFont = True
        Me.LabelControl108.Location = New System.Drawing.Point(61, 6)
        Me.LabelControl108.Name = "LabelControl108"
        Me.LabelControl108.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl108.TabIndex = 31
        Me.LabelControl108.Text = "Up/Down"
        Me.LabelControl123.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl123.Appearance.Options.UseFont = True
        Me.LabelControl123.Location = New System.Drawing.Point(12, 36)
        Me.LabelControl123.Name = "LabelControl123"
        Me.LabelControl123.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl123.TabIndex = 31
        Me.LabelControl123.Text = "Front:"
        Me.LabelControl124.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl124.Appearance.Options.UseFont = True
        Me.LabelControl124.Location = New System.Drawing.Point(12, 61)
        Me.LabelControl124.Name = "LabelControl124"
        Me.LabelControl124.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl124.TabIndex = 30
        Me.LabelControl124.Text = "Back:"
        Me.seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckUpDown.Location = New System.Drawing.Point(61, 59)
        Me.seBNeckUpDown.Name = "seBNeckUpDown"
        Me.seBNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seBNeckUpDown.TabIndex = 132
        Me.seFNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckUpDown.Location = New System.Drawing.Point(61, 31)
        Me.seFNeckUpDown.Name = "seFNeckUpDown"
        Me.seFNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seFNeckUpDown.TabIndex = 132
        Me.GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl12.Appearance.Options.UseBackColor = True
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.optSheathLength6)
        Me.GroupControl12.Controls.Add(Me.cmbYokeGathers)
        Me.GroupControl12.Controls.Add(Me.optSheathLength1)
        Me.GroupControl12.Controls.Add(Me.optSheathLength5)
        Me.GroupControl12.Controls.Add(Me.chkCfBoxPleat)
        Me.GroupControl12.Controls.Add(Me.optSheathLength2)
        Me.GroupControl12.Controls.Add(Me.chkBKickPleat)
        Me.GroupControl12.Controls.Add(Me.optSheathLength3)
        Me.GroupControl12.Controls.Add(Me.optHem3)
        Me.GroupControl12.Controls.Add(Me.optHem1)
        Me.GroupControl12.Controls.Add(Me.optSheathLength4)
        Me.GroupControl12.Location = New System.Drawing.Point(260, 594)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(210, 94)
        Me.GroupControl12.TabIndex = 48
        Me.GroupControl12.Visible = False
        Me.optSheathLength6.Location = New System.Drawing.Point(125, 131)
        Me.optSheathLength6.Name = "optSheathLength6"
        Me.optSheathLength6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optSheathLength6.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength6.Properties.Caption = "Floor"
        Me.optSheathLength6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength6.Properties.RadioGroupIndex = 1
        Me.optSheathLength6.Size = New System.Drawing.Size(66, 19)
        Me.optSheathLength6.TabIndex = 5
        Me.optSheathLength6.TabStop = False
        Me.optSheathLength6.Tag = "6"
        Me.cmbYokeGathers.Enabled = False
        Me.cmbYokeGathers.Location = New System.Drawing.Point(11, 26)
        Me.cmbYokeGathers.Name = "cmbYokeGathers"
        Me.cmbYokeGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYokeGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbYokeGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYokeGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbYokeGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbYokeGathers.Size = New System.Drawing.Size(73, 22)
        Me.cmbYokeGathers.TabIndex = 134
        Me.cmbYokeGathers.Visible = False
        Me.optSheathLength1.EditValue = True
        Me.optSheathLength1.Location = New System.Drawing.Point(130, 26)
        Me.optSheathLength1.Name = "optSheathLength1"
        Me.optSheathLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optSheathLength1.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength1.Properties.Caption = "Short"
        Me.optSheathLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength1.Properties.RadioGroupIndex = 1
        Me.optSheathLength1.Size = New System.Drawing.Size(66, 19)
        Me.optSheathLength1.TabIndex = 0
        Me.optSheathLength1.Tag = "1"
        Me.optSheathLength5.Location = New System.Drawing.Point(130, 109)
        Me.optSheathLength5.Name = "optSheathLength5"
        Me.optSheathLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optSheathLength5.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength5.Properties.Caption = "Ankle"
        Me.optSheathLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength5.Properties.RadioGroupIndex = 1
        Me.optSheathLength5.Size = New System.Drawing.Size(79, 19)
        Me.optSheathLength5.TabIndex = 4
        Me.optSheathLength5.TabStop = False
        Me.optSheathLength5.Tag = "5"
        Me.chkCfBoxPleat.Enabled = False
        Me.chkCfBoxPleat.Location = New System.Drawing.Point(11, 100)
        Me.chkCfBoxPleat.Name = "chkCfBoxPleat"
        Me.chkCfBoxPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.chkCfBoxPleat.Properties.Appearance.Options.UseFont = True
        Me.chkCfBoxPleat.Properties.Caption = "Center Front"
        Me.chkCfBoxPleat.Size = New System.Drawing.Size(101, 19)
        Me.chkCfBoxPleat.TabIndex = 0
        Me.chkCfBoxPleat.Visible = False
        Me.optSheathLength2.Location = New System.Drawing.Point(130, 48)
        Me.optSheathLength2.Name = "optSheathLength2"
        Me.optSheathLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optSheathLength2.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength2.Properties.Caption = "Thigh"
        Me.optSheathLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength2.Properties.RadioGroupIndex = 1
        Me.optSheathLength2.Size = New System.Drawing.Size(79, 19)
        Me.optSheathLength2.TabIndex = 1
        Me.optSheathLength2.TabStop = False
        Me.optSheathLength2.Tag = "2"
        Me.chkBKickPleat.Location = New System.Drawing.Point(11, 125)
        Me.chkBKickPleat.Name = "chkBKickPleat"
        Me.chkBKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.chkBKickPleat.Properties.Appearance.Options.UseFont = True
        Me.chkBKickPleat.Properties.Caption = "Back Vent"
        Me.chkBKickPleat.Size = New System.Drawing.Size(90, 19)
        Me.chkBKickPleat.TabIndex = 47
        Me.chkBKickPleat.Visible = False
        Me.optSheathLength3.Location = New System.Drawing.Point(130, 68)
        Me.optSheathLength3.Name = "optSheathLength3"
        Me.optSheathLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optSheathLength3.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength3.Properties.Caption = "Knee"
        Me.optSheathLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength3.Properties.RadioGroupIndex = 1
        Me.optSheathLength3.Size = New System.Drawing.Size(79, 19)
        Me.optSheathLength3.TabIndex = 2
        Me.optSheathLength3.TabStop = False
        Me.optSheathLength3.Tag = "3"
        Me.optHem3.Location = New System.Drawing.Point(13, 50)
        Me.optHem3.Name = "optHem3"
        Me.optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHem3.Properties.Appearance.Options.UseFont = True
        Me.optHem3.Properties.Caption = "Cuffs"
        Me.optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem3.Properties.RadioGroupIndex = 1
        Me.optHem3.Size = New System.Drawing.Size(92, 19)
        Me.optHem3.TabIndex = 1
        Me.optHem3.TabStop = False
        Me.optHem3.Tag = "3"
        Me.optHem3.Visible = False
        Me.optHem1.Location = New System.Drawing.Point(11, 75)
        Me.optHem1.Name = "optHem1"
        Me.optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHem1.Properties.Appearance.Options.UseFont = True
        Me.optHem1.Properties.Caption = "Stirrups"
        Me.optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem1.Properties.RadioGroupIndex = 1
        Me.optHem1.Size = New System.Drawing.Size(92, 19)
        Me.optHem1.TabIndex = 1
        Me.optHem1.TabStop = False
        Me.optHem1.Tag = "1"
        Me.optHem1.Visible = False
        Me.optSheathLength4.Location = New System.Drawing.Point(130, 88)
        Me.optSheathLength4.Name = "optSheathLength4"
        Me.optSheathLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optSheathLength4.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength4.Properties.Caption = "Calf"
        Me.optSheathLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength4.Properties.RadioGroupIndex = 1
        Me.optSheathLength4.Size = New System.Drawing.Size(79, 19)
        Me.optSheathLength4.TabIndex = 3
        Me.optSheathLength4.TabStop = False
        Me.optSheathLength4.Tag = "4"
    End Sub
End Class
