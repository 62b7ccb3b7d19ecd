Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDresses))
        CType(Me.cmbPktHeight6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight6.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight6.TabIndex = 49
        Me.cmbPktHeight6.Tag = "6"
        Me.cmbPktHeight5.Enabled = False
        Me.cmbPktHeight5.Location = New System.Drawing.Point(182, 305)
        Me.cmbPktHeight5.Name = "cmbPktHeight5"
        Me.cmbPktHeight5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight5.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight5.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight5.Properties.DropDownRows = 15
        Me.cmbPktHeight5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight5.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight5.TabIndex = 45
        Me.cmbPktHeight5.Tag = "5"
        Me.cmbPktWidth6.Enabled = False
        Me.cmbPktWidth6.Location = New System.Drawing.Point(258, 368)
        Me.cmbPktWidth6.Name = "cmbPktWidth6"
        Me.cmbPktWidth6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth6.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth6.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth6.Properties.DropDownRows = 15
        Me.cmbPktWidth6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth6.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth6.TabIndex = 50
        Me.cmbPktWidth6.Tag = "6"
        Me.LabelControl122.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl122.Appearance.Options.UseFont = True
        Me.LabelControl122.Location = New System.Drawing.Point(18, 280)
        Me.LabelControl122.Name = "LabelControl122"
        Me.LabelControl122.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl122.TabIndex = 47
        Me.LabelControl122.Text = "Flap 1:"
        Me.cmbPocket5.Location = New System.Drawing.Point(18, 305)
        Me.cmbPocket5.Name = "cmbPocket5"
        Me.cmbPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket5.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket5.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket5.Properties.DropDownRows = 25
        Me.cmbPocket5.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket5.TabIndex = 44
        Me.cmbPocket5.Tag = "5"
        Me.GroupControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl33.Appearance.Options.UseBackColor = True
        Me.GroupControl33.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl33.AppearanceCaption.Options.UseFont = True
        Me.GroupControl33.Controls.Add(Me.XtraScrollableControl32)
        Me.GroupControl33.Location = New System.Drawing.Point(377, 6)
        Me.GroupControl33.Name = "GroupControl33"
        Me.GroupControl33.Size = New System.Drawing.Size(192, 519)
        Me.GroupControl33.TabIndex = 16
        Me.GroupControl33.Text = "Integrated Pocket"
        Me.XtraScrollableControl32.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl32.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket11)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket9)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket8)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket5)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket4)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket10)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket3)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket7)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket6)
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
        Me.XtraScrollableControl32.Size = New System.Drawing.Size(188, 494)
        Me.XtraScrollableControl32.TabIndex = 0
        Me.optLPocket11.Location = New System.Drawing.Point(22, 161)
        Me.optLPocket11.Name = "optLPocket11"
        Me.optLPocket11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket11.Properties.Appearance.Options.UseFont = True
        Me.optLPocket11.Properties.Caption = "Inset"
        Me.optLPocket11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket11.Properties.RadioGroupIndex = 1
        Me.optLPocket11.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket11.TabIndex = 145
        Me.optLPocket11.TabStop = False
        Me.optLPocket11.Tag = "11"
        Me.optLPocket9.Location = New System.Drawing.Point(22, 261)
        Me.optLPocket9.Name = "optLPocket9"
        Me.optLPocket9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket9.Properties.Appearance.Options.UseFont = True
        Me.optLPocket9.Properties.Caption = "Jeans"
        Me.optLPocket9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket9.Properties.RadioGroupIndex = 1
        Me.optLPocket9.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket9.TabIndex = 44
        Me.optLPocket9.TabStop = False
        Me.optLPocket9.Tag = "9"
        Me.optLPocket8.Location = New System.Drawing.Point(22, 86)
        Me.optLPocket8.Name = "optLPocket8"
        Me.optLPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket8.Properties.Appearance.Options.UseFont = True
        Me.optLPocket8.Properties.Caption = "Slash"
        Me.optLPocket8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket8.Properties.RadioGroupIndex = 1
        Me.optLPocket8.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket8.TabIndex = 45
        Me.optLPocket8.TabStop = False
        Me.optLPocket8.Tag = "8"
        Me.optLPocket5.Location = New System.Drawing.Point(22, 211)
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
        Me.optLPocket4.Location = New System.Drawing.Point(22, 186)
        Me.optLPocket4.Name = "optLPocket4"
        Me.optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket4.Properties.Appearance.Options.UseFont = True
        Me.optLPocket4.Properties.Caption = "Control"
        Me.optLPocket4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket4.Properties.RadioGroupIndex = 1
        Me.optLPocket4.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket4.TabIndex = 42
        Me.optLPocket4.TabStop = False
        Me.optLPocket4.Tag = "4"
        Me.optLPocket10.Location = New System.Drawing.Point(22, 136)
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
        Me.optLPocket3.Location = New System.Drawing.Point(22, 111)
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
        Me.optLPocket7.Location = New System.Drawing.Point(22, 236)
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
        Me.optLPocket6.Location = New System.Drawing.Point(22, 286)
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
        Me.optLPocket2.Location = New System.Drawing.Point(22, 61)
        Me.optLPocket2.Name = "optLPocket2"
        Me.optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket2.Properties.Appearance.Options.UseFont = True
        Me.optLPocket2.Properties.Caption = "Welt"
        Me.optLPocket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket2.Properties.RadioGroupIndex = 1
        Me.optLPocket2.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket2.TabIndex = 37
        Me.optLPocket2.TabStop = False
        Me.optLPocket2.Tag = "2"
        Me.optLPocket1.Location = New System.Drawing.Point(22, 36)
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
        Me.optLPocket0.Location = New System.Drawing.Point(22, 11)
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
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(107, 344)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.DropDownRows = 15
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbLPocketHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(63, 20)
        Me.cmbLPocketHeight.TabIndex = 23
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(28, 326)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl28.TabIndex = 22
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(13, 458)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(107, 455)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        Me.cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktBag.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktBag.TabIndex = 32
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(13, 347)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(13, 398)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        Me.LabelControl30.Location = New System.Drawing.Point(13, 428)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(107, 425)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktDepth.TabIndex = 29
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(107, 395)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktOpen.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktOpen.TabIndex = 28
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(28, 378)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl31.TabIndex = 27
        Me.tabSkirt.AutoScroll = True
        Me.tabSkirt.Controls.Add(Me.GroupControl24)
        Me.tabSkirt.Controls.Add(Me.GroupControl52)
        Me.tabSkirt.Controls.Add(Me.GroupControl11)
        Me.tabSkirt.Controls.Add(Me.GroupControl21)
        Me.tabSkirt.Controls.Add(Me.GroupControl8)
        Me.tabSkirt.Controls.Add(Me.GroupControl20)
        Me.tabSkirt.Controls.Add(Me.GroupControl10)
        Me.tabSkirt.Controls.Add(Me.GroupControl15)
        Me.tabSkirt.Controls.Add(Me.GroupControl6)
        Me.tabSkirt.Controls.Add(Me.GroupControl5)
        Me.tabSkirt.Controls.Add(Me.GroupControl4)
        Me.tabSkirt.Controls.Add(Me.GroupControl12)
        Me.tabSkirt.Controls.Add(Me.GroupControl2)
        Me.tabSkirt.Controls.Add(Me.grpHemSweep)
        Me.tabSkirt.ImageOptions.Image = CType(resources.GetObject("tabSkirt.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSkirt.Name = "tabSkirt"
        Me.tabSkirt.Size = New System.Drawing.Size(945, 706)
        Me.tabSkirt.Text = "Skirt"
        Me.GroupControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl24.Appearance.Options.UseBackColor = True
        Me.GroupControl24.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl24.AppearanceCaption.Options.UseFont = True
        Me.GroupControl24.Controls.Add(Me.XtraScrollableControl15)
        Me.GroupControl24.Location = New System.Drawing.Point(580, 248)
        Me.GroupControl24.Name = "GroupControl24"
        Me.GroupControl24.Size = New System.Drawing.Size(128, 146)
        Me.GroupControl24.TabIndex = 36
        Me.GroupControl24.Text = "Circle Type"
        Me.XtraScrollableControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl15.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl15.Controls.Add(Me.optCircle4)
        Me.XtraScrollableControl15.Controls.Add(Me.optCircle3)
        Me.XtraScrollableControl15.Controls.Add(Me.optCircle2)
        Me.XtraScrollableControl15.Controls.Add(Me.optCircle1)
        Me.XtraScrollableControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl15.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl15.Name = "XtraScrollableControl15"
        Me.XtraScrollableControl15.Size = New System.Drawing.Size(124, 121)
        Me.XtraScrollableControl15.TabIndex = 0
        Me.optCircle4.Enabled = False
        Me.optCircle4.Location = New System.Drawing.Point(8, 87)
        Me.optCircle4.Name = "optCircle4"
        Me.optCircle4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCircle4.Properties.Appearance.Options.UseFont = True
        Me.optCircle4.Properties.Caption = "1/4 Circle"
        Me.optCircle4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCircle4.Properties.RadioGroupIndex = 1
        Me.optCircle4.Size = New System.Drawing.Size(105, 20)
        Me.optCircle4.TabIndex = 4
        Me.optCircle4.TabStop = False
        Me.optCircle4.Tag = "4"
        Me.optCircle3.Enabled = False
        Me.optCircle3.Location = New System.Drawing.Point(8, 62)
        Me.optCircle3.Name = "optCircle3"
        Me.optCircle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCircle3.Properties.Appearance.Options.UseFont = True
        Me.optCircle3.Properties.Caption = "1/2 Circle"
        Me.optCircle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCircle3.Properties.RadioGroupIndex = 1
        Me.optCircle3.Size = New System.Drawing.Size(105, 20)
        Me.optCircle3.TabIndex = 6
        Me.optCircle3.TabStop = False
        Me.optCircle3.Tag = "3"
        Me.optCircle2.Enabled = False
        Me.optCircle2.Location = New System.Drawing.Point(8, 37)
        Me.optCircle2.Name = "optCircle2"
        Me.optCircle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCircle2.Properties.Appearance.Options.UseFont = True
        Me.optCircle2.Properties.Caption = "3/4 Circle"
        Me.optCircle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCircle2.Properties.RadioGroupIndex = 1
        Me.optCircle2.Size = New System.Drawing.Size(105, 20)
        Me.optCircle2.TabIndex = 2
        Me.optCircle2.TabStop = False
        Me.optCircle2.Tag = "2"
        Me.optCircle1.EditValue = True
        Me.optCircle1.Enabled = False
        Me.optCircle1.Location = New System.Drawing.Point(8, 12)
        Me.optCircle1.Name = "optCircle1"
        Me.optCircle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCircle1.Properties.Appearance.Options.UseFont = True
        Me.optCircle1.Properties.Caption = "Full Circle"
        Me.optCircle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCircle1.Properties.RadioGroupIndex = 1
        Me.optCircle1.Size = New System.Drawing.Size(105, 20)
        Me.optCircle1.TabIndex = 1
        Me.optCircle1.Tag = "1"
        Me.GroupControl52.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl52.Appearance.Options.UseFont = True
        Me.GroupControl52.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl52.AppearanceCaption.Options.UseFont = True
        Me.GroupControl52.Controls.Add(Me.lstSkirtStyles)
        Me.GroupControl52.Location = New System.Drawing.Point(16, 13)
        Me.GroupControl52.Name = "GroupControl52"
        Me.GroupControl52.Size = New System.Drawing.Size(138, 414)
        Me.GroupControl52.TabIndex = 366
        Me.GroupControl52.Text = "Skirt Style"
        Me.lstSkirtStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstSkirtStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSkirtStyles.Appearance.Options.UseBackColor = True
        Me.lstSkirtStyles.Appearance.Options.UseFont = True
        Me.lstSkirtStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstSkirtStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSkirtStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstSkirtStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstSkirtStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstSkirtStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSkirtStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstSkirtStyles.AppearanceSelected.Options.UseFont = True
        Me.lstSkirtStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSkirtStyles.ImageList = Me.imgStyles
        Me.lstSkirtStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstSkirtStyles.Name = "lstSkirtStyles"
        Me.lstSkirtStyles.Size = New System.Drawing.Size(134, 389)
        Me.lstSkirtStyles.TabIndex = 361
        Me.GroupControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl11.Appearance.Options.UseBackColor = True
        Me.GroupControl11.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl11.AppearanceCaption.Options.UseFont = True
        Me.GroupControl11.Controls.Add(Me.XtraScrollableControl39)
        Me.GroupControl11.Location = New System.Drawing.Point(425, 425)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(142, 90)
        Me.GroupControl11.TabIndex = 58
        Me.GroupControl11.Text = "Kick Pleats"
        Me.XtraScrollableControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl39.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl39.Controls.Add(Me.chkFKickPleat)
        Me.XtraScrollableControl39.Controls.Add(Me.chkBKickPleat)
        Me.XtraScrollableControl39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl39.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl39.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl39.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl39.Name = "XtraScrollableControl39"
        Me.XtraScrollableControl39.Size = New System.Drawing.Size(138, 65)
        Me.XtraScrollableControl39.TabIndex = 0
        Me.chkFKickPleat.Enabled = False
        Me.chkFKickPleat.Location = New System.Drawing.Point(10, 8)
        Me.chkFKickPleat.Name = "chkFKickPleat"
        Me.chkFKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFKickPleat.Properties.Appearance.Options.UseFont = True
        Me.chkFKickPleat.Properties.Caption = "Front Pleat"
        Me.chkFKickPleat.Size = New System.Drawing.Size(109, 20)
        Me.chkFKickPleat.TabIndex = 2
        Me.chkBKickPleat.Location = New System.Drawing.Point(10, 37)
        Me.chkBKickPleat.Name = "chkBKickPleat"
        Me.chkBKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBKickPleat.Properties.Appearance.Options.UseFont = True
        Me.chkBKickPleat.Properties.Caption = "Back Pleat"
        Me.chkBKickPleat.Size = New System.Drawing.Size(109, 20)
        Me.chkBKickPleat.TabIndex = 3
        Me.GroupControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl21.Appearance.Options.UseBackColor = True
        Me.GroupControl21.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl21.AppearanceCaption.Options.UseFont = True
        Me.GroupControl21.Controls.Add(Me.XtraScrollableControl64)
        Me.GroupControl21.Location = New System.Drawing.Point(425, 247)
        Me.GroupControl21.Name = "GroupControl21"
        Me.GroupControl21.Size = New System.Drawing.Size(142, 163)
        Me.GroupControl21.TabIndex = 45
        Me.GroupControl21.Text = "Flounce Style"
        Me.XtraScrollableControl64.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl64.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce5)
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce4)
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce3)
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce2)
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce1)
        Me.XtraScrollableControl64.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl64.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl64.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl64.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl64.Name = "XtraScrollableControl64"
        Me.XtraScrollableControl64.Size = New System.Drawing.Size(138, 138)
        Me.XtraScrollableControl64.TabIndex = 0
        Me.optFlounce5.Enabled = False
        Me.optFlounce5.Location = New System.Drawing.Point(9, 107)
        Me.optFlounce5.Name = "optFlounce5"
        Me.optFlounce5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce5.Properties.Appearance.Options.UseFont = True
        Me.optFlounce5.Properties.Caption = "Petal"
        Me.optFlounce5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFlounce5.Properties.RadioGroupIndex = 1
        Me.optFlounce5.Size = New System.Drawing.Size(128, 20)
        Me.optFlounce5.TabIndex = 7
        Me.optFlounce5.TabStop = False
        Me.optFlounce5.Tag = "5"
        Me.optFlounce4.Enabled = False
        Me.optFlounce4.Location = New System.Drawing.Point(9, 82)
        Me.optFlounce4.Name = "optFlounce4"
        Me.optFlounce4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce4.Properties.Appearance.Options.UseFont = True
        Me.optFlounce4.Properties.Caption = "Handkerchief"
        Me.optFlounce4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFlounce4.Properties.RadioGroupIndex = 1
        Me.optFlounce4.Size = New System.Drawing.Size(123, 20)
        Me.optFlounce4.TabIndex = 7
        Me.optFlounce4.TabStop = False
        Me.optFlounce4.Tag = "4"
        Me.optFlounce3.Enabled = False
        Me.optFlounce3.Location = New System.Drawing.Point(8, 57)
        Me.optFlounce3.Name = "optFlounce3"
        Me.optFlounce3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce3.Properties.Appearance.Options.UseFont = True
        Me.optFlounce3.Properties.Caption = "Pleated"
        Me.optFlounce3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFlounce3.Properties.RadioGroupIndex = 1
        Me.optFlounce3.Size = New System.Drawing.Size(128, 20)
        Me.optFlounce3.TabIndex = 6
        Me.optFlounce3.TabStop = False
        Me.optFlounce3.Tag = "3"
        Me.optFlounce2.Enabled = False
        Me.optFlounce2.Location = New System.Drawing.Point(8, 32)
        Me.optFlounce2.Name = "optFlounce2"
        Me.optFlounce2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce2.Properties.Appearance.Options.UseFont = True
        Me.optFlounce2.Properties.Caption = "Gathered"
        Me.optFlounce2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFlounce2.Properties.RadioGroupIndex = 1
        Me.optFlounce2.Size = New System.Drawing.Size(128, 20)
        Me.optFlounce2.TabIndex = 2
        Me.optFlounce2.TabStop = False
        Me.optFlounce2.Tag = "2"
        Me.optFlounce1.EditValue = True
        Me.optFlounce1.Enabled = False
        Me.optFlounce1.Location = New System.Drawing.Point(8, 7)
        Me.optFlounce1.Name = "optFlounce1"
        Me.optFlounce1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce1.Properties.Appearance.Options.UseFont = True
        Me.optFlounce1.Properties.Caption = "Flounce"
        Me.optFlounce1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFlounce1.Properties.RadioGroupIndex = 1
        Me.optFlounce1.Size = New System.Drawing.Size(128, 20)
        Me.optFlounce1.TabIndex = 1
        Me.optFlounce1.Tag = "1"
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.XtraScrollableControl54)
        Me.GroupControl8.Location = New System.Drawing.Point(721, 13)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(202, 397)
        Me.GroupControl8.TabIndex = 39
        Me.GroupControl8.Text = "Skirt Settings"
        Me.XtraScrollableControl54.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl54.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl54.Controls.Add(Me.cmbKickPleat)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl64)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl78)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl63)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl42)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl79)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl94)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbLYokeDepth)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbSkirtGathers)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl71)
    End Sub

End Class
