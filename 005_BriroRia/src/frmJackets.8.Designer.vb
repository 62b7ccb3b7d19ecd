Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket1.Properties.Appearance.Options.UseFont = True
        optLPocket1.Properties.Caption = "Zip Pouch"
        optLPocket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket1.Properties.RadioGroupIndex = 1
        optLPocket1.Size = New System.Drawing.Size(105, 20)
        optLPocket1.TabIndex = 47
        optLPocket1.TabStop = False
        optLPocket1.Tag = "1"
        '
        'optLPocket0
        '
        optLPocket0.EditValue = True
        optLPocket0.Location = New System.Drawing.Point(17, 13)
        optLPocket0.Name = "optLPocket0"
        optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket0.Properties.Appearance.Options.UseFont = True
        optLPocket0.Properties.Caption = "No Pocket"
        optLPocket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket0.Properties.RadioGroupIndex = 1
        optLPocket0.Size = New System.Drawing.Size(105, 20)
        optLPocket0.TabIndex = 46
        optLPocket0.Tag = "0"
        '
        'cmbLPocketHeight
        '
        cmbLPocketHeight.Enabled = False
        cmbLPocketHeight.Location = New System.Drawing.Point(100, 168)
        cmbLPocketHeight.Name = "cmbLPocketHeight"
        cmbLPocketHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLPocketHeight.Properties.DropDownRows = 15
        cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLPocketHeight.Size = New System.Drawing.Size(68, 22)
        cmbLPocketHeight.TabIndex = 23
        '
        'LabelControl28
        '
        LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl28.Appearance.Options.UseBackColor = True
        LabelControl28.Appearance.Options.UseFont = True
        LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl28.Location = New System.Drawing.Point(19, 149)
        LabelControl28.Name = "LabelControl28"
        LabelControl28.Size = New System.Drawing.Size(117, 2)
        LabelControl28.TabIndex = 22
        '
        'LabelControl32
        '
        LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl32.Appearance.Options.UseFont = True
        LabelControl32.Location = New System.Drawing.Point(16, 278)
        LabelControl32.Name = "LabelControl32"
        LabelControl32.Size = New System.Drawing.Size(74, 16)
        LabelControl32.TabIndex = 33
        LabelControl32.Text = "Bag Depth:"
        '
        'cmbPktBag
        '
        cmbPktBag.Enabled = False
        cmbPktBag.Location = New System.Drawing.Point(100, 275)
        cmbPktBag.Name = "cmbPktBag"
        cmbPktBag.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktBag.Properties.Appearance.Options.UseFont = True
        cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktBag.Properties.DropDownRows = 15
        cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktBag.Size = New System.Drawing.Size(68, 22)
        cmbPktBag.TabIndex = 32
        '
        'LabelControl25
        '
        LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl25.Appearance.Options.UseFont = True
        LabelControl25.Location = New System.Drawing.Point(16, 171)
        LabelControl25.Name = "LabelControl25"
        LabelControl25.Size = New System.Drawing.Size(48, 16)
        LabelControl25.TabIndex = 26
        LabelControl25.Text = "Height:"
        '
        'LabelControl29
        '
        LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl29.Appearance.Options.UseFont = True
        LabelControl29.Location = New System.Drawing.Point(16, 226)
        LabelControl29.Name = "LabelControl29"
        LabelControl29.Size = New System.Drawing.Size(59, 16)
        LabelControl29.TabIndex = 31
        LabelControl29.Text = "Opening:"
        '
        'LabelControl30
        '
        LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl30.Appearance.Options.UseFont = True
        LabelControl30.Location = New System.Drawing.Point(16, 252)
        LabelControl30.Name = "LabelControl30"
        LabelControl30.Size = New System.Drawing.Size(45, 16)
        LabelControl30.TabIndex = 30
        LabelControl30.Text = "Depth:"
        '
        'cmbPktDepth
        '
        cmbPktDepth.Enabled = False
        cmbPktDepth.Location = New System.Drawing.Point(100, 249)
        cmbPktDepth.Name = "cmbPktDepth"
        cmbPktDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktDepth.Properties.Appearance.Options.UseFont = True
        cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktDepth.Properties.DropDownRows = 15
        cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktDepth.Size = New System.Drawing.Size(68, 22)
        cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        cmbPktOpen.Enabled = False
        cmbPktOpen.Location = New System.Drawing.Point(100, 223)
        cmbPktOpen.Name = "cmbPktOpen"
        cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktOpen.Properties.Appearance.Options.UseFont = True
        cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktOpen.Properties.DropDownRows = 15
        cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktOpen.Size = New System.Drawing.Size(68, 22)
        cmbPktOpen.TabIndex = 28
        '
        'LabelControl31
        '
        LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl31.Appearance.Options.UseBackColor = True
        LabelControl31.Appearance.Options.UseFont = True
        LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl31.Location = New System.Drawing.Point(19, 206)
        LabelControl31.Name = "LabelControl31"
        LabelControl31.Size = New System.Drawing.Size(117, 2)
        LabelControl31.TabIndex = 27
        '
        'tabDetails
        '
        tabDetails.AutoScroll = True
        tabDetails.Controls.Add(Me.GroupControl2)
        tabDetails.Controls.Add(Me.grpPleats)
        tabDetails.Controls.Add(Me.GroupControl23)
        tabDetails.Controls.Add(Me.GroupControl41)
        tabDetails.Controls.Add(Me.GroupControl40)
        tabDetails.Controls.Add(Me.GroupControl39)
        tabDetails.Controls.Add(Me.GroupControl38)
        tabDetails.Controls.Add(Me.optPeplum4)
        tabDetails.ImageOptions.Image = CType(resources.GetObject("tabDetails.ImageOptions.Image"), System.Drawing.Image)
        tabDetails.Name = "tabDetails"
        tabDetails.Size = New System.Drawing.Size(824, 706)
        tabDetails.Text = "Details"
        '
        'GroupControl2
        '
        GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        GroupControl2.Appearance.Options.UseBackColor = True
        GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl2.AppearanceCaption.Options.UseFont = True
        GroupControl2.Controls.Add(Me.XtraScrollableControl4)
        GroupControl2.Location = New System.Drawing.Point(166, 14)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New System.Drawing.Size(139, 342)
        GroupControl2.TabIndex = 59
        GroupControl2.Text = "Peplum Style"
        '
        'XtraScrollableControl4
        '
        XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl4.Appearance.Options.UseBackColor = True
        XtraScrollableControl4.Controls.Add(optPeplum10)
        XtraScrollableControl4.Controls.Add(LabelControl98)
        XtraScrollableControl4.Controls.Add(chkBeltBack)
        XtraScrollableControl4.Controls.Add(chkBeltFront)
        XtraScrollableControl4.Controls.Add(optPeplum9)
        XtraScrollableControl4.Controls.Add(optPeplum8)
        XtraScrollableControl4.Controls.Add(optPeplum7)
        XtraScrollableControl4.Controls.Add(optPeplum6)
        XtraScrollableControl4.Controls.Add(optPeplum5)
        XtraScrollableControl4.Controls.Add(optPeplum3)
        XtraScrollableControl4.Controls.Add(optPeplum2)
        XtraScrollableControl4.Controls.Add(optPeplum1)
        XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl4.Name = "XtraScrollableControl4"
        XtraScrollableControl4.Size = New System.Drawing.Size(135, 317)
        XtraScrollableControl4.TabIndex = 0
        '
        'optPeplum10
        '
        optPeplum10.Enabled = False
        optPeplum10.Location = New System.Drawing.Point(10, 213)
        optPeplum10.Name = "optPeplum10"
        optPeplum10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum10.Properties.Appearance.Options.UseFont = True
        optPeplum10.Properties.Caption = "Scarf Hem"
        optPeplum10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPeplum10.Properties.RadioGroupIndex = 1
        optPeplum10.Size = New System.Drawing.Size(110, 20)
        optPeplum10.TabIndex = 52
        optPeplum10.TabStop = False
        optPeplum10.Tag = "10"
        '
        'LabelControl98
        '
        LabelControl98.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl98.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl98.Appearance.Options.UseBackColor = True
        LabelControl98.Appearance.Options.UseFont = True
        LabelControl98.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl98.Location = New System.Drawing.Point(18, 241)
        LabelControl98.Name = "LabelControl98"
        LabelControl98.Size = New System.Drawing.Size(87, 2)
        LabelControl98.TabIndex = 24
        '
        'chkBeltBack
        '
        chkBeltBack.Enabled = False
        chkBeltBack.Location = New System.Drawing.Point(10, 283)
        chkBeltBack.Name = "chkBeltBack"
        chkBeltBack.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkBeltBack.Properties.Appearance.Options.UseFont = True
        chkBeltBack.Properties.Caption = "Belted Back"
        chkBeltBack.Size = New System.Drawing.Size(110, 20)
        chkBeltBack.TabIndex = 3
        '
        'chkBeltFront
        '
        chkBeltFront.Enabled = False
        chkBeltFront.Location = New System.Drawing.Point(10, 255)
        chkBeltFront.Name = "chkBeltFront"
        chkBeltFront.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkBeltFront.Properties.Appearance.Options.UseFont = True
        chkBeltFront.Properties.Caption = "Belted Front"
        chkBeltFront.Size = New System.Drawing.Size(110, 20)
        chkBeltFront.TabIndex = 3
        '
        'optPeplum9
        '
        optPeplum9.Enabled = False
        optPeplum9.Location = New System.Drawing.Point(10, 188)
        optPeplum9.Name = "optPeplum9"
        optPeplum9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum9.Properties.Appearance.Options.UseFont = True
        optPeplum9.Properties.Caption = "Waistband"
        optPeplum9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPeplum9.Properties.RadioGroupIndex = 1
        optPeplum9.Size = New System.Drawing.Size(110, 20)
        optPeplum9.TabIndex = 2
        optPeplum9.TabStop = False
        optPeplum9.Tag = "9"
        '
        'optPeplum8
        '
        optPeplum8.Enabled = False
        optPeplum8.Location = New System.Drawing.Point(10, 163)
        optPeplum8.Name = "optPeplum8"
        optPeplum8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum8.Properties.Appearance.Options.UseFont = True
        optPeplum8.Properties.Caption = "Handkerchief"
        optPeplum8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPeplum8.Properties.RadioGroupIndex = 1
        optPeplum8.Size = New System.Drawing.Size(110, 20)
        optPeplum8.TabIndex = 2
        optPeplum8.TabStop = False
        optPeplum8.Tag = "8"
        '
        'optPeplum7
        '
        optPeplum7.Enabled = False
        optPeplum7.Location = New System.Drawing.Point(10, 138)
        optPeplum7.Name = "optPeplum7"
        optPeplum7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum7.Properties.Appearance.Options.UseFont = True
        optPeplum7.Properties.Caption = "Petal"
        optPeplum7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPeplum7.Properties.RadioGroupIndex = 1
        optPeplum7.Size = New System.Drawing.Size(110, 20)
        optPeplum7.TabIndex = 2
        optPeplum7.TabStop = False
        optPeplum7.Tag = "7"
        '
        'optPeplum6
        '
        optPeplum6.Enabled = False
        optPeplum6.Location = New System.Drawing.Point(10, 113)
        optPeplum6.Name = "optPeplum6"
        optPeplum6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum6.Properties.Appearance.Options.UseFont = True
        optPeplum6.Properties.Caption = "Pleated"
        optPeplum6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPeplum6.Properties.RadioGroupIndex = 1
        optPeplum6.Size = New System.Drawing.Size(110, 20)
        optPeplum6.TabIndex = 2
        optPeplum6.TabStop = False
        optPeplum6.Tag = "6"
        '
        'optPeplum5
        '
        optPeplum5.Enabled = False
        optPeplum5.Location = New System.Drawing.Point(10, 88)
        optPeplum5.Name = "optPeplum5"
        optPeplum5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum5.Properties.Appearance.Options.UseFont = True
        optPeplum5.Properties.Caption = "Split"
        optPeplum5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPeplum5.Properties.RadioGroupIndex = 1
        optPeplum5.Size = New System.Drawing.Size(110, 20)
        optPeplum5.TabIndex = 2
        optPeplum5.TabStop = False
        optPeplum5.Tag = "5"
        '
        'optPeplum3
        '
        optPeplum3.Enabled = False
        optPeplum3.Location = New System.Drawing.Point(10, 60)
        optPeplum3.Name = "optPeplum3"
        optPeplum3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum3.Properties.Appearance.Options.UseFont = True
        optPeplum3.Properties.Caption = "Flounce"
        optPeplum3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPeplum3.Properties.RadioGroupIndex = 1
        optPeplum3.Size = New System.Drawing.Size(110, 20)
        optPeplum3.TabIndex = 2
        optPeplum3.TabStop = False
        optPeplum3.Tag = "3"
        '
        'optPeplum2
        '
        optPeplum2.Enabled = False
        optPeplum2.Location = New System.Drawing.Point(10, 35)
        optPeplum2.Name = "optPeplum2"
        optPeplum2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum2.Properties.Appearance.Options.UseFont = True
        optPeplum2.Properties.Caption = "Gathered"
        optPeplum2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPeplum2.Properties.RadioGroupIndex = 1
        optPeplum2.Size = New System.Drawing.Size(110, 20)
        optPeplum2.TabIndex = 1
        optPeplum2.TabStop = False
        optPeplum2.Tag = "2"
        '
        'optPeplum1
        '
        optPeplum1.EditValue = True
        optPeplum1.Enabled = False
        optPeplum1.Location = New System.Drawing.Point(10, 10)
        optPeplum1.Name = "optPeplum1"
        optPeplum1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum1.Properties.Appearance.Options.UseFont = True
        optPeplum1.Properties.Caption = "Straight"
        optPeplum1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPeplum1.Properties.RadioGroupIndex = 1
        optPeplum1.Size = New System.Drawing.Size(110, 20)
        optPeplum1.TabIndex = 0
        optPeplum1.Tag = "1"
        '
        'grpPleats
        '
        grpPleats.Appearance.BackColor = System.Drawing.Color.White
        grpPleats.Appearance.Options.UseBackColor = True
        grpPleats.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpPleats.AppearanceCaption.Options.UseFont = True
        grpPleats.Controls.Add(Me.XtraScrollableControl11)
        grpPleats.Location = New System.Drawing.Point(325, 14)
        grpPleats.Name = "grpPleats"
        grpPleats.Size = New System.Drawing.Size(169, 174)
        grpPleats.TabIndex = 55
        grpPleats.Text = "Pleats/Plackets"
        '
        'XtraScrollableControl11
        '
        XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl11.Appearance.Options.UseBackColor = True
        XtraScrollableControl11.Controls.Add(chkBKickPleat)
        XtraScrollableControl11.Controls.Add(LabelControl33)
        XtraScrollableControl11.Controls.Add(LabelControl64)
        XtraScrollableControl11.Controls.Add(chkShoulderPlacket)
        XtraScrollableControl11.Controls.Add(chkCbBoxPleat)
        XtraScrollableControl11.Controls.Add(chkSFPleat)
        XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl11.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl11.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl11.Name = "XtraScrollableControl11"
        XtraScrollableControl11.Size = New System.Drawing.Size(165, 149)
        XtraScrollableControl11.TabIndex = 0
        '
        'chkBKickPleat
        '
        chkBKickPleat.Enabled = False
        chkBKickPleat.Location = New System.Drawing.Point(9, 50)
        chkBKickPleat.Name = "chkBKickPleat"
        chkBKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkBKickPleat.Properties.Appearance.Options.UseFont = True
        chkBKickPleat.Properties.Caption = "Back Vent"
        chkBKickPleat.Size = New System.Drawing.Size(148, 20)
        chkBKickPleat.TabIndex = 53
        '
        'LabelControl33
        '
        LabelControl33.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl33.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl33.Appearance.Options.UseBackColor = True
        LabelControl33.Appearance.Options.UseFont = True
        LabelControl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl33.Location = New System.Drawing.Point(21, 42)
        LabelControl33.Name = "LabelControl33"
        LabelControl33.Size = New System.Drawing.Size(87, 2)
        LabelControl33.TabIndex = 20
        '
        'LabelControl64
        '
        LabelControl64.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl64.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl64.Appearance.Options.UseBackColor = True
        LabelControl64.Appearance.Options.UseFont = True
        LabelControl64.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl64.Location = New System.Drawing.Point(24, 104)
        LabelControl64.Name = "LabelControl64"
        LabelControl64.Size = New System.Drawing.Size(87, 2)
        LabelControl64.TabIndex = 20
        '
        'chkShoulderPlacket
        '
        chkShoulderPlacket.Location = New System.Drawing.Point(9, 113)
        chkShoulderPlacket.Name = "chkShoulderPlacket"
        chkShoulderPlacket.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkShoulderPlacket.Properties.Appearance.Options.UseFont = True
        chkShoulderPlacket.Properties.Caption = "Shoulder Placket"
        chkShoulderPlacket.Size = New System.Drawing.Size(148, 20)
        chkShoulderPlacket.TabIndex = 19
        '
        'chkCbBoxPleat
        '
        chkCbBoxPleat.Location = New System.Drawing.Point(9, 12)
        chkCbBoxPleat.Name = "chkCbBoxPleat"
        chkCbBoxPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkCbBoxPleat.Properties.Appearance.Options.UseFont = True
        chkCbBoxPleat.Properties.Caption = "Center Back Pleat"
        chkCbBoxPleat.Size = New System.Drawing.Size(148, 20)
        chkCbBoxPleat.TabIndex = 1
        '
        'chkSFPleat
        '
        chkSFPleat.Location = New System.Drawing.Point(9, 75)
        chkSFPleat.Name = "chkSFPleat"
        chkSFPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkSFPleat.Properties.Appearance.Options.UseFont = True
        chkSFPleat.Properties.Caption = "Side Vent"
        chkSFPleat.Size = New System.Drawing.Size(148, 20)
        chkSFPleat.TabIndex = 0
        '
        'GroupControl23
        '
        GroupControl23.Appearance.BackColor = System.Drawing.Color.White
        GroupControl23.Appearance.Options.UseBackColor = True
        GroupControl23.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl23.AppearanceCaption.Options.UseFont = True
        GroupControl23.Controls.Add(Me.XtraScrollableControl65)
        GroupControl23.Location = New System.Drawing.Point(325, 202)
        GroupControl23.Name = "GroupControl23"
        GroupControl23.Size = New System.Drawing.Size(169, 164)
        GroupControl23.TabIndex = 58
        GroupControl23.Text = "Belt Style"
        '
        'XtraScrollableControl65
        '
        XtraScrollableControl65.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl65.Appearance.Options.UseBackColor = True
        XtraScrollableControl65.Controls.Add(optMidriffStyle4)
        XtraScrollableControl65.Controls.Add(optMidriffStyle3)
        XtraScrollableControl65.Controls.Add(optMidriffStyle2)
        XtraScrollableControl65.Controls.Add(optMidriffStyle1)
        XtraScrollableControl65.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl65.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl65.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl65.Name = "XtraScrollableControl65"
        XtraScrollableControl65.Size = New System.Drawing.Size(165, 139)
        XtraScrollableControl65.TabIndex = 0
        '
        'optMidriffStyle4
        '
        optMidriffStyle4.Enabled = False
        optMidriffStyle4.Location = New System.Drawing.Point(10, 97)
        optMidriffStyle4.Name = "optMidriffStyle4"
        optMidriffStyle4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optMidriffStyle4.Properties.Appearance.Options.UseFont = True
        optMidriffStyle4.Properties.Caption = "Cummerbund"
        optMidriffStyle4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optMidriffStyle4.Properties.RadioGroupIndex = 1
        optMidriffStyle4.Size = New System.Drawing.Size(110, 20)
        optMidriffStyle4.TabIndex = 1
        optMidriffStyle4.TabStop = False
        optMidriffStyle4.Tag = "4"
        '
        'optMidriffStyle3
        '
        optMidriffStyle3.Enabled = False
        optMidriffStyle3.Location = New System.Drawing.Point(10, 69)
        optMidriffStyle3.Name = "optMidriffStyle3"
        optMidriffStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optMidriffStyle3.Properties.Appearance.Options.UseFont = True
        optMidriffStyle3.Properties.Caption = "Pleated"
        optMidriffStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optMidriffStyle3.Properties.RadioGroupIndex = 1
        optMidriffStyle3.Size = New System.Drawing.Size(110, 20)
        optMidriffStyle3.TabIndex = 1
        optMidriffStyle3.TabStop = False
        optMidriffStyle3.Tag = "3"
        '
        'optMidriffStyle2
        '
        optMidriffStyle2.Enabled = False
        optMidriffStyle2.Location = New System.Drawing.Point(10, 41)
        optMidriffStyle2.Name = "optMidriffStyle2"
        optMidriffStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optMidriffStyle2.Properties.Appearance.Options.UseFont = True
        optMidriffStyle2.Properties.Caption = "Gathered"
        optMidriffStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optMidriffStyle2.Properties.RadioGroupIndex = 1
        optMidriffStyle2.Size = New System.Drawing.Size(110, 20)
        optMidriffStyle2.TabIndex = 1
        optMidriffStyle2.TabStop = False
        optMidriffStyle2.Tag = "2"
        '
        'optMidriffStyle1
        '
        optMidriffStyle1.EditValue = True
        optMidriffStyle1.Enabled = False
        optMidriffStyle1.Location = New System.Drawing.Point(10, 13)
        optMidriffStyle1.Name = "optMidriffStyle1"
        optMidriffStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optMidriffStyle1.Properties.Appearance.Options.UseFont = True
        optMidriffStyle1.Properties.Caption = "Straight"
        optMidriffStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optMidriffStyle1.Properties.RadioGroupIndex = 1
        optMidriffStyle1.Size = New System.Drawing.Size(110, 20)
        optMidriffStyle1.TabIndex = 0
        optMidriffStyle1.Tag = "1"
        '
        'GroupControl41
        '
        GroupControl41.Appearance.BackColor = System.Drawing.Color.White
        GroupControl41.Appearance.Options.UseBackColor = True
        GroupControl41.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl41.AppearanceCaption.Options.UseFont = True
        GroupControl41.Controls.Add(Me.XtraScrollableControl40)
        GroupControl41.Location = New System.Drawing.Point(12, 14)
        GroupControl41.Name = "GroupControl41"
        GroupControl41.Size = New System.Drawing.Size(139, 269)
        GroupControl41.TabIndex = 57
        GroupControl41.Text = "Hem Shape"
        '
        'XtraScrollableControl40
        '
        XtraScrollableControl40.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl40.Appearance.Options.UseBackColor = True
        XtraScrollableControl40.Controls.Add(optHemShape9)
        XtraScrollableControl40.Controls.Add(optHemShape6)
        XtraScrollableControl40.Controls.Add(optHemShape7)
        XtraScrollableControl40.Controls.Add(optHemShape5)
        XtraScrollableControl40.Controls.Add(optHemShape4)
        XtraScrollableControl40.Controls.Add(optHemShape3)
        XtraScrollableControl40.Controls.Add(optHemShape2)
        XtraScrollableControl40.Controls.Add(optHemShape1)
        XtraScrollableControl40.Controls.Add(optHemShape8)
        XtraScrollableControl40.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl40.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl40.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl40.Name = "XtraScrollableControl40"
        XtraScrollableControl40.Size = New System.Drawing.Size(135, 244)
        XtraScrollableControl40.TabIndex = 0
        '
        'optHemShape9
        '
        optHemShape9.Location = New System.Drawing.Point(10, 205)
        optHemShape9.Name = "optHemShape9"
        optHemShape9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape9.Properties.Appearance.Options.UseFont = True
        optHemShape9.Properties.Caption = "High/Low"
        optHemShape9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape9.Properties.RadioGroupIndex = 1
        optHemShape9.Size = New System.Drawing.Size(105, 20)
        optHemShape9.TabIndex = 35
        optHemShape9.TabStop = False
        optHemShape9.Tag = "9"
        '
        'optHemShape6
        '
        optHemShape6.Location = New System.Drawing.Point(10, 180)
        optHemShape6.Name = "optHemShape6"
        optHemShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape6.Properties.Appearance.Options.UseFont = True
        optHemShape6.Properties.Caption = "Rounded"
        optHemShape6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape6.Properties.RadioGroupIndex = 1
        optHemShape6.Size = New System.Drawing.Size(105, 20)
        optHemShape6.TabIndex = 9
        optHemShape6.TabStop = False
        optHemShape6.Tag = "6"
        '
        'optHemShape7
        '
        optHemShape7.Location = New System.Drawing.Point(10, 131)
        optHemShape7.Name = "optHemShape7"
        optHemShape7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape7.Properties.Appearance.Options.UseFont = True
        optHemShape7.Properties.Caption = "V-Back"
        optHemShape7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape7.Properties.RadioGroupIndex = 1
        optHemShape7.Size = New System.Drawing.Size(105, 20)
        optHemShape7.TabIndex = 8
        optHemShape7.TabStop = False
        optHemShape7.Tag = "7"
        '
        'optHemShape5
        '
        optHemShape5.Location = New System.Drawing.Point(10, 106)
        optHemShape5.Name = "optHemShape5"
        optHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape5.Properties.Appearance.Options.UseFont = True
        optHemShape5.Properties.Caption = "V-Side"
        optHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape5.Properties.RadioGroupIndex = 1
        optHemShape5.Size = New System.Drawing.Size(105, 20)
        optHemShape5.TabIndex = 7
        optHemShape5.TabStop = False
        optHemShape5.Tag = "5"
        '
        'optHemShape4
        '
        optHemShape4.Location = New System.Drawing.Point(10, 81)
        optHemShape4.Name = "optHemShape4"
        optHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape4.Properties.Appearance.Options.UseFont = True
        optHemShape4.Properties.Caption = "V-Center"
        optHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape4.Properties.RadioGroupIndex = 1
        optHemShape4.Size = New System.Drawing.Size(105, 20)
        optHemShape4.TabIndex = 6
        optHemShape4.TabStop = False
        optHemShape4.Tag = "4"
        '
        'optHemShape3
        '
        optHemShape3.Location = New System.Drawing.Point(10, 56)
        optHemShape3.Name = "optHemShape3"
        optHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape3.Properties.Appearance.Options.UseFont = True
        optHemShape3.Properties.Caption = "V-Front"
        optHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape3.Properties.RadioGroupIndex = 1
        optHemShape3.Size = New System.Drawing.Size(105, 20)
        optHemShape3.TabIndex = 2
        optHemShape3.TabStop = False
        optHemShape3.Tag = "3"
        '
        'optHemShape2
        '
        optHemShape2.Location = New System.Drawing.Point(10, 31)
        optHemShape2.Name = "optHemShape2"
        optHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape2.Properties.Appearance.Options.UseFont = True
        optHemShape2.Properties.Caption = "Shirt Tail"
        optHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape2.Properties.RadioGroupIndex = 1
        optHemShape2.Size = New System.Drawing.Size(105, 20)
        optHemShape2.TabIndex = 1
        optHemShape2.TabStop = False
        optHemShape2.Tag = "2"
        '
        'optHemShape1
        '
        optHemShape1.EditValue = True
        optHemShape1.Location = New System.Drawing.Point(10, 6)
        optHemShape1.Name = "optHemShape1"
        optHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape1.Properties.Appearance.Options.UseFont = True
        optHemShape1.Properties.Caption = "Straight"
        optHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape1.Properties.RadioGroupIndex = 1
        optHemShape1.Size = New System.Drawing.Size(105, 20)
        optHemShape1.TabIndex = 0
        optHemShape1.Tag = "1"
        '
        'optHemShape8
        '
        optHemShape8.Location = New System.Drawing.Point(10, 156)
        optHemShape8.Name = "optHemShape8"
        optHemShape8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape8.Properties.Appearance.Options.UseFont = True
        optHemShape8.Properties.Caption = "V Front/Back"
        optHemShape8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape8.Properties.RadioGroupIndex = 1
        optHemShape8.Size = New System.Drawing.Size(105, 20)
        optHemShape8.TabIndex = 34
        optHemShape8.TabStop = False
        optHemShape8.Tag = "8"
        '
        'GroupControl40
        '
        GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        GroupControl40.Appearance.Options.UseBackColor = True
        GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl40.AppearanceCaption.Options.UseFont = True
        GroupControl40.Controls.Add(Me.XtraScrollableControl39)
        GroupControl40.Location = New System.Drawing.Point(325, 377)
        GroupControl40.Name = "GroupControl40"
        GroupControl40.Size = New System.Drawing.Size(169, 112)
        GroupControl40.TabIndex = 56
        GroupControl40.Text = "Godet Style"
        '
        'XtraScrollableControl39
        '
        XtraScrollableControl39.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl39.Appearance.Options.UseBackColor = True
        XtraScrollableControl39.Controls.Add(optGodetStyle3)
        XtraScrollableControl39.Controls.Add(optGodetStyle2)
        XtraScrollableControl39.Controls.Add(optGodetStyle1)
        XtraScrollableControl39.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl39.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
    End Sub

End Class
