Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        LabelControl121.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        LabelControl121.Appearance.Options.UseFont = True
        LabelControl121.Location = New System.Drawing.Point(18, 346)
        LabelControl121.Name = "LabelControl121"
        LabelControl121.Size = New System.Drawing.Size(46, 16)
        LabelControl121.TabIndex = 51
        LabelControl121.Text = "Flap 2:"
        cmbPktWidth5.Enabled = False
        cmbPktWidth5.Location = New System.Drawing.Point(256, 308)
        cmbPktWidth5.Name = "cmbPktWidth5"
        cmbPktWidth5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth5.Properties.Appearance.Options.UseFont = True
        cmbPktWidth5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth5.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth5.Properties.DropDownRows = 15
        cmbPktWidth5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth5.Size = New System.Drawing.Size(63, 22)
        cmbPktWidth5.TabIndex = 46
        cmbPktWidth5.Tag = "5"
        '
        'cmbPktHeight6
        '
        cmbPktHeight6.Enabled = False
        cmbPktHeight6.Location = New System.Drawing.Point(180, 371)
        cmbPktHeight6.Name = "cmbPktHeight6"
        cmbPktHeight6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight6.Properties.Appearance.Options.UseFont = True
        cmbPktHeight6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight6.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight6.Properties.DropDownRows = 15
        cmbPktHeight6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight6.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight6.TabIndex = 49
        cmbPktHeight6.Tag = "6"
        '
        'cmbPktHeight5
        '
        cmbPktHeight5.Enabled = False
        cmbPktHeight5.Location = New System.Drawing.Point(180, 308)
        cmbPktHeight5.Name = "cmbPktHeight5"
        cmbPktHeight5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight5.Properties.Appearance.Options.UseFont = True
        cmbPktHeight5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight5.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight5.Properties.DropDownRows = 15
        cmbPktHeight5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight5.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight5.TabIndex = 45
        cmbPktHeight5.Tag = "5"
        '
        'cmbPktWidth6
        '
        cmbPktWidth6.Enabled = False
        cmbPktWidth6.Location = New System.Drawing.Point(256, 371)
        cmbPktWidth6.Name = "cmbPktWidth6"
        cmbPktWidth6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth6.Properties.Appearance.Options.UseFont = True
        cmbPktWidth6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth6.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth6.Properties.DropDownRows = 15
        cmbPktWidth6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth6.Size = New System.Drawing.Size(63, 22)
        cmbPktWidth6.TabIndex = 50
        cmbPktWidth6.Tag = "6"
        '
        'LabelControl122
        '
        LabelControl122.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        LabelControl122.Appearance.Options.UseFont = True
        LabelControl122.Location = New System.Drawing.Point(18, 283)
        LabelControl122.Name = "LabelControl122"
        LabelControl122.Size = New System.Drawing.Size(46, 16)
        LabelControl122.TabIndex = 47
        LabelControl122.Text = "Flap 1:"
        '
        'cmbPocket5
        '
        cmbPocket5.Location = New System.Drawing.Point(18, 308)
        cmbPocket5.Name = "cmbPocket5"
        cmbPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket5.Properties.Appearance.Options.UseFont = True
        cmbPocket5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket5.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket5.Properties.DropDownRows = 25
        cmbPocket5.Size = New System.Drawing.Size(148, 22)
        cmbPocket5.TabIndex = 44
        cmbPocket5.Tag = "5"
        '
        'optLPocket5
        '
        optLPocket5.Location = New System.Drawing.Point(407, 454)
        optLPocket5.Name = "optLPocket5"
        optLPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket5.Properties.Appearance.Options.UseFont = True
        optLPocket5.Properties.Caption = "Trouser"
        optLPocket5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket5.Properties.RadioGroupIndex = 1
        optLPocket5.Size = New System.Drawing.Size(105, 20)
        optLPocket5.TabIndex = 43
        optLPocket5.TabStop = False
        optLPocket5.Tag = "5"
        optLPocket5.Visible = False
        '
        'optLPocket4
        '
        optLPocket4.Location = New System.Drawing.Point(407, 429)
        optLPocket4.Name = "optLPocket4"
        optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket4.Properties.Appearance.Options.UseFont = True
        optLPocket4.Properties.Caption = "Control"
        optLPocket4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket4.Properties.RadioGroupIndex = 1
        optLPocket4.Size = New System.Drawing.Size(105, 20)
        optLPocket4.TabIndex = 42
        optLPocket4.TabStop = False
        optLPocket4.Tag = "4"
        optLPocket4.Visible = False
        '
        'optLPocket10
        '
        optLPocket10.Location = New System.Drawing.Point(407, 404)
        optLPocket10.Name = "optLPocket10"
        optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket10.Properties.Appearance.Options.UseFont = True
        optLPocket10.Properties.Caption = "Front Hip"
        optLPocket10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket10.Properties.RadioGroupIndex = 1
        optLPocket10.Size = New System.Drawing.Size(105, 20)
        optLPocket10.TabIndex = 38
        optLPocket10.TabStop = False
        optLPocket10.Tag = "10"
        optLPocket10.Visible = False
        '
        'GroupControl33
        '
        GroupControl33.Appearance.BackColor = System.Drawing.Color.White
        GroupControl33.Appearance.Options.UseBackColor = True
        GroupControl33.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl33.AppearanceCaption.Options.UseFont = True
        GroupControl33.Controls.Add(XtraScrollableControl32)
        GroupControl33.Location = New System.Drawing.Point(387, 14)
        GroupControl33.Name = "GroupControl33"
        GroupControl33.Size = New System.Drawing.Size(187, 333)
        GroupControl33.TabIndex = 16
        GroupControl33.Text = "Integrated Pocket"
        '
        'XtraScrollableControl32
        '
        XtraScrollableControl32.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl32.Appearance.Options.UseBackColor = True
        XtraScrollableControl32.Controls.Add(optLPocket8)
        XtraScrollableControl32.Controls.Add(optLPocket3)
        XtraScrollableControl32.Controls.Add(optLPocket2)
        XtraScrollableControl32.Controls.Add(optLPocket1)
        XtraScrollableControl32.Controls.Add(optLPocket0)
        XtraScrollableControl32.Controls.Add(cmbLPocketHeight)
        XtraScrollableControl32.Controls.Add(LabelControl28)
        XtraScrollableControl32.Controls.Add(LabelControl32)
        XtraScrollableControl32.Controls.Add(cmbPktBag)
        XtraScrollableControl32.Controls.Add(LabelControl25)
        XtraScrollableControl32.Controls.Add(LabelControl29)
        XtraScrollableControl32.Controls.Add(LabelControl30)
        XtraScrollableControl32.Controls.Add(cmbPktDepth)
        XtraScrollableControl32.Controls.Add(cmbPktOpen)
        XtraScrollableControl32.Controls.Add(LabelControl31)
        XtraScrollableControl32.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl32.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl32.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl32.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl32.Name = "XtraScrollableControl32"
        XtraScrollableControl32.Size = New System.Drawing.Size(183, 308)
        XtraScrollableControl32.TabIndex = 0
        '
        'optLPocket8
        '
        optLPocket8.Location = New System.Drawing.Point(21, 86)
        optLPocket8.Name = "optLPocket8"
        optLPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket8.Properties.Appearance.Options.UseFont = True
        optLPocket8.Properties.Caption = "Slash"
        optLPocket8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket8.Properties.RadioGroupIndex = 1
        optLPocket8.Size = New System.Drawing.Size(105, 20)
        optLPocket8.TabIndex = 45
        optLPocket8.TabStop = False
        optLPocket8.Tag = "8"
        '
        'optLPocket3
        '
        optLPocket3.Location = New System.Drawing.Point(21, 111)
        optLPocket3.Name = "optLPocket3"
        optLPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket3.Properties.Appearance.Options.UseFont = True
        optLPocket3.Properties.Caption = "Inseam"
        optLPocket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket3.Properties.RadioGroupIndex = 1
        optLPocket3.Size = New System.Drawing.Size(105, 20)
        optLPocket3.TabIndex = 41
        optLPocket3.TabStop = False
        optLPocket3.Tag = "3"
        '
        'optLPocket2
        '
        optLPocket2.Location = New System.Drawing.Point(21, 61)
        optLPocket2.Name = "optLPocket2"
        optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket2.Properties.Appearance.Options.UseFont = True
        optLPocket2.Properties.Caption = "Welt"
        optLPocket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket2.Properties.RadioGroupIndex = 1
        optLPocket2.Size = New System.Drawing.Size(105, 20)
        optLPocket2.TabIndex = 37
        optLPocket2.TabStop = False
        optLPocket2.Tag = "2"
        '
        'optLPocket1
        '
        optLPocket1.Location = New System.Drawing.Point(21, 36)
        optLPocket1.Name = "optLPocket1"
        optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket1.Properties.Appearance.Options.UseFont = True
        optLPocket1.Properties.Caption = "Zip Pouch"
        optLPocket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket1.Properties.RadioGroupIndex = 1
        optLPocket1.Size = New System.Drawing.Size(105, 20)
        optLPocket1.TabIndex = 36
        optLPocket1.TabStop = False
        optLPocket1.Tag = "1"
        '
        'optLPocket0
        '
        optLPocket0.EditValue = True
        optLPocket0.Location = New System.Drawing.Point(21, 11)
        optLPocket0.Name = "optLPocket0"
        optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket0.Properties.Appearance.Options.UseFont = True
        optLPocket0.Properties.Caption = "No Pocket"
        optLPocket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket0.Properties.RadioGroupIndex = 1
        optLPocket0.Size = New System.Drawing.Size(105, 20)
        optLPocket0.TabIndex = 35
        optLPocket0.Tag = "0"
        '
        'cmbLPocketHeight
        '
        cmbLPocketHeight.Enabled = False
        cmbLPocketHeight.Location = New System.Drawing.Point(105, 158)
        cmbLPocketHeight.Name = "cmbLPocketHeight"
        cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLPocketHeight.Properties.DropDownRows = 15
        cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLPocketHeight.Size = New System.Drawing.Size(63, 20)
        cmbLPocketHeight.TabIndex = 23
        '
        'LabelControl28
        '
        LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl28.Appearance.Options.UseBackColor = True
        LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        LabelControl28.Location = New System.Drawing.Point(18, 142)
        LabelControl28.Name = "LabelControl28"
        LabelControl28.Size = New System.Drawing.Size(140, 2)
        LabelControl28.TabIndex = 22
        '
        'LabelControl32
        '
        LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl32.Appearance.Options.UseFont = True
        LabelControl32.Location = New System.Drawing.Point(11, 274)
        LabelControl32.Name = "LabelControl32"
        LabelControl32.Size = New System.Drawing.Size(74, 16)
        LabelControl32.TabIndex = 33
        LabelControl32.Text = "Bag Depth:"
        '
        'cmbPktBag
        '
        cmbPktBag.Enabled = False
        cmbPktBag.Location = New System.Drawing.Point(105, 271)
        cmbPktBag.Name = "cmbPktBag"
        cmbPktBag.Properties.Appearance.Options.UseFont = True
        cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktBag.Properties.DropDownRows = 15
        cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktBag.Size = New System.Drawing.Size(63, 20)
        cmbPktBag.TabIndex = 32
        '
        'LabelControl25
        '
        LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl25.Appearance.Options.UseFont = True
        LabelControl25.Location = New System.Drawing.Point(11, 161)
        LabelControl25.Name = "LabelControl25"
        LabelControl25.Size = New System.Drawing.Size(48, 16)
        LabelControl25.TabIndex = 26
        LabelControl25.Text = "Height:"
        '
        'LabelControl29
        '
        LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl29.Appearance.Options.UseFont = True
        LabelControl29.Location = New System.Drawing.Point(11, 214)
        LabelControl29.Name = "LabelControl29"
        LabelControl29.Size = New System.Drawing.Size(59, 16)
        LabelControl29.TabIndex = 31
        LabelControl29.Text = "Opening:"
        '
        'LabelControl30
        '
        LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl30.Appearance.Options.UseFont = True
        LabelControl30.Location = New System.Drawing.Point(11, 244)
        LabelControl30.Name = "LabelControl30"
        LabelControl30.Size = New System.Drawing.Size(45, 16)
        LabelControl30.TabIndex = 30
        LabelControl30.Text = "Depth:"
        '
        'cmbPktDepth
        '
        cmbPktDepth.Enabled = False
        cmbPktDepth.Location = New System.Drawing.Point(105, 241)
        cmbPktDepth.Name = "cmbPktDepth"
        cmbPktDepth.Properties.Appearance.Options.UseFont = True
        cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktDepth.Properties.DropDownRows = 15
        cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktDepth.Size = New System.Drawing.Size(63, 20)
        cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        cmbPktOpen.Enabled = False
        cmbPktOpen.Location = New System.Drawing.Point(105, 211)
        cmbPktOpen.Name = "cmbPktOpen"
        cmbPktOpen.Properties.Appearance.Options.UseFont = True
        cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktOpen.Properties.DropDownRows = 15
        cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktOpen.Size = New System.Drawing.Size(63, 20)
        cmbPktOpen.TabIndex = 28
        '
        'LabelControl31
        '
        LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl31.Appearance.Options.UseBackColor = True
        LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        LabelControl31.Location = New System.Drawing.Point(18, 196)
        LabelControl31.Name = "LabelControl31"
        LabelControl31.Size = New System.Drawing.Size(140, 2)
        LabelControl31.TabIndex = 27
        '
        'optLPocket7
        '
        optLPocket7.Location = New System.Drawing.Point(407, 479)
        optLPocket7.Name = "optLPocket7"
        optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket7.Properties.Appearance.Options.UseFont = True
        optLPocket7.Properties.Caption = "Scoop"
        optLPocket7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket7.Properties.RadioGroupIndex = 1
        optLPocket7.Size = New System.Drawing.Size(105, 20)
        optLPocket7.TabIndex = 40
        optLPocket7.TabStop = False
        optLPocket7.Tag = "7"
        optLPocket7.Visible = False
        '
        'optLPocket6
        '
        optLPocket6.Location = New System.Drawing.Point(407, 529)
        optLPocket6.Name = "optLPocket6"
        optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket6.Properties.Appearance.Options.UseFont = True
        optLPocket6.Properties.Caption = "Western"
        optLPocket6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket6.Properties.RadioGroupIndex = 1
        optLPocket6.Size = New System.Drawing.Size(105, 20)
        optLPocket6.TabIndex = 39
        optLPocket6.TabStop = False
        optLPocket6.Tag = "6"
        optLPocket6.Visible = False
        '
        'tabDetails
        '
        tabDetails.AutoScroll = True
        tabDetails.Controls.Add(GroupControl9)
        tabDetails.Controls.Add(GroupControl38)
        tabDetails.Controls.Add(GroupControl23)
        tabDetails.Controls.Add(GroupControl2)
        tabDetails.Controls.Add(GroupControl41)
        tabDetails.Controls.Add(GroupControl40)
        tabDetails.Controls.Add(GroupControl39)
        tabDetails.Controls.Add(grpPleats)
        tabDetails.ImageOptions.Image = CType(resources.GetObject("tabDetails.ImageOptions.Image"), System.Drawing.Image)
        tabDetails.Name = "tabDetails"
        tabDetails.Size = New System.Drawing.Size(887, 706)
        tabDetails.Text = "Details"
        '
        'GroupControl9
        '
        GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        GroupControl9.Appearance.Options.UseBackColor = True
        GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl9.AppearanceCaption.Options.UseFont = True
        GroupControl9.Controls.Add(XtraScrollableControl1)
        GroupControl9.Location = New System.Drawing.Point(487, 453)
        GroupControl9.Name = "GroupControl9"
        GroupControl9.Size = New System.Drawing.Size(379, 238)
        GroupControl9.TabIndex = 151
        GroupControl9.Visible = False
        '
        'XtraScrollableControl1
        '
        XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl1.Appearance.Options.UseBackColor = True
        XtraScrollableControl1.Controls.Add(optWaistFit3)
        XtraScrollableControl1.Controls.Add(picBack)
        XtraScrollableControl1.Controls.Add(optFDarts15)
        XtraScrollableControl1.Controls.Add(picFront)
        XtraScrollableControl1.Controls.Add(optFDarts14)
        XtraScrollableControl1.Controls.Add(picStylePicFront)
        XtraScrollableControl1.Controls.Add(picStylePicBack)
        XtraScrollableControl1.Controls.Add(LabelControl106)
        XtraScrollableControl1.Controls.Add(LabelControl105)
        XtraScrollableControl1.Controls.Add(optHemSweep3)
        XtraScrollableControl1.Controls.Add(optPeplum10)
        XtraScrollableControl1.Controls.Add(LabelControl112)
        XtraScrollableControl1.Controls.Add(optFDarts17)
        XtraScrollableControl1.Controls.Add(optClosure6)
        XtraScrollableControl1.Controls.Add(cmbSideDartPos)
        XtraScrollableControl1.Controls.Add(cmbFDartPosition)
        XtraScrollableControl1.Controls.Add(cmbBDartPosition)
        XtraScrollableControl1.Controls.Add(optHemShape8)
        XtraScrollableControl1.Controls.Add(optClosure4)
        XtraScrollableControl1.Controls.Add(chkFKickPleat)
        XtraScrollableControl1.Controls.Add(chkCfBoxPleat)
        XtraScrollableControl1.Controls.Add(cmbRaiseWaist)
        XtraScrollableControl1.Controls.Add(cmbTummyAdj)
        XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl1.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl1.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl1.Name = "XtraScrollableControl1"
        XtraScrollableControl1.Size = New System.Drawing.Size(375, 213)
        XtraScrollableControl1.TabIndex = 0
        '
        'optWaistFit3
        '
        optWaistFit3.Location = New System.Drawing.Point(12, 3)
        optWaistFit3.Name = "optWaistFit3"
        optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optWaistFit3.Properties.Appearance.Options.UseFont = True
        optWaistFit3.Properties.Caption = "Semi-Fitted"
        optWaistFit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optWaistFit3.Properties.RadioGroupIndex = 1
        optWaistFit3.Size = New System.Drawing.Size(108, 20)
        optWaistFit3.TabIndex = 170
        optWaistFit3.TabStop = False
        optWaistFit3.Tag = "3"
        optWaistFit3.Visible = False
        '
        'picBack
        '
        picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picBack.Location = New System.Drawing.Point(188, 177)
        picBack.Name = "picBack"
        picBack.Size = New System.Drawing.Size(82, 17)
        picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picBack.TabIndex = 167
        picBack.TabStop = False
        picBack.Visible = False
        '
        'optFDarts15
        '
        optFDarts15.Location = New System.Drawing.Point(230, 71)
        optFDarts15.Name = "optFDarts15"
        optFDarts15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts15.Properties.Appearance.Options.UseFont = True
        optFDarts15.Properties.Caption = "Intersecting"
        optFDarts15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optFDarts15.Properties.RadioGroupIndex = 1
        optFDarts15.Size = New System.Drawing.Size(105, 20)
        optFDarts15.TabIndex = 181
        optFDarts15.TabStop = False
        optFDarts15.Tag = "15"
        optFDarts15.Visible = False
        '
        'picFront
        '
        picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picFront.Location = New System.Drawing.Point(188, 149)
        picFront.Name = "picFront"
        picFront.Size = New System.Drawing.Size(80, 22)
        picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picFront.TabIndex = 166
        picFront.TabStop = False
        picFront.Visible = False
        '
        'optFDarts14
        '
        optFDarts14.Location = New System.Drawing.Point(226, -2)
        optFDarts14.Name = "optFDarts14"
        optFDarts14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts14.Properties.Appearance.Options.UseFont = True
        optFDarts14.Properties.Caption = "Asymmetric"
        optFDarts14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optFDarts14.Properties.RadioGroupIndex = 1
        optFDarts14.Size = New System.Drawing.Size(105, 20)
        optFDarts14.TabIndex = 180
        optFDarts14.TabStop = False
        optFDarts14.Tag = "14"
        optFDarts14.Visible = False
        '
        'picStylePicFront
        '
        picStylePicFront.Location = New System.Drawing.Point(277, 149)
        picStylePicFront.Name = "picStylePicFront"
        picStylePicFront.Size = New System.Drawing.Size(73, 22)
        picStylePicFront.TabIndex = 164
        picStylePicFront.TabStop = False
        picStylePicFront.Visible = False
        '
        'picStylePicBack
        '
        picStylePicBack.Location = New System.Drawing.Point(277, 177)
        picStylePicBack.Name = "picStylePicBack"
        picStylePicBack.Size = New System.Drawing.Size(73, 17)
        picStylePicBack.TabIndex = 165
        picStylePicBack.TabStop = False
        picStylePicBack.Visible = False
        '
        'LabelControl106
        '
        LabelControl106.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl106.Appearance.Options.UseFont = True
        LabelControl106.Location = New System.Drawing.Point(226, 24)
        LabelControl106.Name = "LabelControl106"
        LabelControl106.Size = New System.Drawing.Size(94, 16)
        LabelControl106.TabIndex = 175
        LabelControl106.Text = "1st Front Dart"
        LabelControl106.Visible = False
        '
        'LabelControl105
        '
        LabelControl105.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl105.Appearance.Options.UseFont = True
        LabelControl105.Location = New System.Drawing.Point(230, 49)
        LabelControl105.Name = "LabelControl105"
        LabelControl105.Size = New System.Drawing.Size(90, 16)
        LabelControl105.TabIndex = 173
        LabelControl105.Text = "1st Back Dart"
        LabelControl105.Visible = False
        '
        'optHemSweep3
        '
        optHemSweep3.Location = New System.Drawing.Point(12, 145)
        optHemSweep3.Name = "optHemSweep3"
        optHemSweep3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemSweep3.Properties.Appearance.Options.UseFont = True
        optHemSweep3.Properties.Caption = "Tapered"
        optHemSweep3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHemSweep3.Properties.RadioGroupIndex = 1
        optHemSweep3.Size = New System.Drawing.Size(79, 20)
        optHemSweep3.TabIndex = 186
        optHemSweep3.TabStop = False
        optHemSweep3.Tag = "3"
        optHemSweep3.Visible = False
        '
        'optPeplum10
        '
        optPeplum10.Enabled = False
        optPeplum10.Location = New System.Drawing.Point(237, 97)
        optPeplum10.Name = "optPeplum10"
        optPeplum10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum10.Properties.Appearance.Options.UseFont = True
        optPeplum10.Properties.Caption = "Scarf Hem"
        optPeplum10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optPeplum10.Properties.RadioGroupIndex = 1
        optPeplum10.Size = New System.Drawing.Size(110, 20)
        optPeplum10.TabIndex = 184
        optPeplum10.TabStop = False
        optPeplum10.Tag = "10"
        optPeplum10.Visible = False
        '
        'LabelControl112
        '
        LabelControl112.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl112.Appearance.Options.UseFont = True
        LabelControl112.Location = New System.Drawing.Point(103, 168)
        LabelControl112.Name = "LabelControl112"
        LabelControl112.Size = New System.Drawing.Size(67, 16)
        LabelControl112.TabIndex = 178
        LabelControl112.Text = "Side Dart:"
        LabelControl112.Visible = False
        '
        'optFDarts17
        '
        optFDarts17.Location = New System.Drawing.Point(103, 142)
        optFDarts17.Name = "optFDarts17"
        optFDarts17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts17.Properties.Appearance.Options.UseFont = True
        optFDarts17.Properties.Caption = "X Dart"
        optFDarts17.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optFDarts17.Properties.RadioGroupIndex = 1
        optFDarts17.Size = New System.Drawing.Size(105, 20)
        optFDarts17.TabIndex = 177
        optFDarts17.TabStop = False
        optFDarts17.Tag = "17"
        optFDarts17.Visible = False
        '
        'optClosure6
        '
        optClosure6.Location = New System.Drawing.Point(12, 29)
        optClosure6.Name = "optClosure6"
        optClosure6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure6.Properties.Appearance.Options.UseFont = True
        optClosure6.Properties.Caption = "Back Button"
        optClosure6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optClosure6.Properties.RadioGroupIndex = 1
        optClosure6.Size = New System.Drawing.Size(108, 20)
        optClosure6.TabIndex = 171
        optClosure6.TabStop = False
        optClosure6.Tag = "6"
        optClosure6.Visible = False
        '
        'cmbSideDartPos
        '
        cmbSideDartPos.Location = New System.Drawing.Point(135, 28)
        cmbSideDartPos.Name = "cmbSideDartPos"
        cmbSideDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSideDartPos.Properties.Appearance.Options.UseFont = True
        cmbSideDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSideDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSideDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSideDartPos.Size = New System.Drawing.Size(63, 22)
        cmbSideDartPos.TabIndex = 179
        cmbSideDartPos.Visible = False
        '
        'cmbFDartPosition
        '
        cmbFDartPosition.Enabled = False
        cmbFDartPosition.Location = New System.Drawing.Point(158, 86)
        cmbFDartPosition.Name = "cmbFDartPosition"
        cmbFDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFDartPosition.Size = New System.Drawing.Size(63, 22)
        cmbFDartPosition.TabIndex = 176
        cmbFDartPosition.Visible = False
        '
        'cmbBDartPosition
        '
        cmbBDartPosition.Enabled = False
        cmbBDartPosition.Location = New System.Drawing.Point(168, 114)
        cmbBDartPosition.Name = "cmbBDartPosition"
        cmbBDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBDartPosition.Size = New System.Drawing.Size(63, 22)
        cmbBDartPosition.TabIndex = 174
        cmbBDartPosition.Visible = False
        '
        'optHemShape8
        '
        optHemShape8.Location = New System.Drawing.Point(242, 123)
        optHemShape8.Name = "optHemShape8"
        optHemShape8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape8.Properties.Appearance.Options.UseFont = True
        optHemShape8.Properties.Caption = "Fish Tail"
        optHemShape8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHemShape8.Properties.RadioGroupIndex = 1
        optHemShape8.Size = New System.Drawing.Size(105, 20)
        optHemShape8.TabIndex = 183
        optHemShape8.TabStop = False
        optHemShape8.Tag = "8"
        optHemShape8.Visible = False
        '
        'optClosure4
        '
        optClosure4.Location = New System.Drawing.Point(12, 54)
        optClosure4.Name = "optClosure4"
        optClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure4.Properties.Appearance.Options.UseFont = True
        optClosure4.Properties.Caption = "Back Zipper"
        optClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optClosure4.Properties.RadioGroupIndex = 1
        optClosure4.Size = New System.Drawing.Size(108, 20)
        optClosure4.TabIndex = 172
        optClosure4.TabStop = False
        optClosure4.Tag = "4"
        optClosure4.Visible = False
        '
        'chkFKickPleat
        '
        chkFKickPleat.Enabled = False
        chkFKickPleat.Location = New System.Drawing.Point(12, 84)
        chkFKickPleat.Name = "chkFKickPleat"
        chkFKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkFKickPleat.Properties.Appearance.Options.UseFont = True
        chkFKickPleat.Properties.Caption = "Front Kick Pleat"
        chkFKickPleat.Size = New System.Drawing.Size(131, 20)
        chkFKickPleat.TabIndex = 185
        chkFKickPleat.Visible = False
        '
        'chkCfBoxPleat
        '
        chkCfBoxPleat.Enabled = False
    End Sub

End Class
