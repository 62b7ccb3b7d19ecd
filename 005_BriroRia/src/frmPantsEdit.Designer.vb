Partial Public Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        cmbKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKneeDepth.Properties.Appearance.Options.UseFont = True
        cmbKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKneeDepth.Properties.DropDownRows = 15
        cmbKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKneeDepth.Size = New System.Drawing.Size(63, 22)
        cmbKneeDepth.TabIndex = 45
        cmbKneeWidth.Location = New System.Drawing.Point(134, 111)
        cmbKneeWidth.Name = "cmbKneeWidth"
        cmbKneeWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKneeWidth.Properties.Appearance.Options.UseFont = True
        cmbKneeWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKneeWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKneeWidth.Properties.DropDownRows = 15
        cmbKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKneeWidth.Size = New System.Drawing.Size(63, 22)
        cmbKneeWidth.TabIndex = 44
        cmbHemCir.Location = New System.Drawing.Point(135, 35)
        cmbHemCir.Name = "cmbHemCir"
        cmbHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHemCir.Properties.Appearance.Options.UseFont = True
        cmbHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHemCir.Properties.DropDownRows = 15
        cmbHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHemCir.Size = New System.Drawing.Size(63, 22)
        cmbHemCir.TabIndex = 43
        LabelControl96.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl96.Appearance.Options.UseFont = True
        LabelControl96.Location = New System.Drawing.Point(16, 140)
        LabelControl96.Name = "LabelControl96"
        LabelControl96.Size = New System.Drawing.Size(76, 16)
        LabelControl96.TabIndex = 42
        LabelControl96.Text = "Knee Depth"
        cmbFlare.Enabled = False
        cmbFlare.Location = New System.Drawing.Point(134, 60)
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
        cmbFlare.TabIndex = 71
        LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        LabelControl42.Appearance.Options.UseFont = True
        LabelControl42.Location = New System.Drawing.Point(16, 63)
        LabelControl42.Name = "LabelControl42"
        LabelControl42.Size = New System.Drawing.Size(38, 16)
        LabelControl42.TabIndex = 70
        LabelControl42.Text = "Flare:"
        LabelControl98.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl98.Appearance.Options.UseFont = True
        LabelControl98.Location = New System.Drawing.Point(16, 114)
        LabelControl98.Name = "LabelControl98"
        LabelControl98.Size = New System.Drawing.Size(81, 16)
        LabelControl98.TabIndex = 41
        LabelControl98.Text = "Knee Width:"
        LabelControl99.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl99.Appearance.Options.UseFont = True
        LabelControl99.Location = New System.Drawing.Point(16, 38)
        LabelControl99.Name = "LabelControl99"
        LabelControl99.Size = New System.Drawing.Size(83, 16)
        LabelControl99.TabIndex = 40
        LabelControl99.Text = "Hem Circum:"
        LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl100.Appearance.Options.UseFont = True
        LabelControl100.Location = New System.Drawing.Point(16, 11)
        LabelControl100.Name = "LabelControl100"
        LabelControl100.Size = New System.Drawing.Size(86, 16)
        LabelControl100.TabIndex = 39
        LabelControl100.Text = "Pant Length:"
        cmbLength.Location = New System.Drawing.Point(135, 8)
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
        cmbLength.TabIndex = 38
        GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        GroupControl2.Appearance.Options.UseBackColor = True
        GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl2.AppearanceCaption.Options.UseFont = True
        GroupControl2.Controls.Add(XtraScrollableControl49)
        GroupControl2.Location = New System.Drawing.Point(17, 293)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New System.Drawing.Size(227, 380)
        GroupControl2.TabIndex = 21
        GroupControl2.Text = "Adjustments"
        XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl49.Appearance.Options.UseBackColor = True
        XtraScrollableControl49.Controls.Add(LabelControl2)
        XtraScrollableControl49.Controls.Add(LabelControl1)
        XtraScrollableControl49.Controls.Add(LabelControl83)
        XtraScrollableControl49.Controls.Add(cmbHipDepth)
        XtraScrollableControl49.Controls.Add(LabelControl79)
        XtraScrollableControl49.Controls.Add(cmbBCrotchExt)
        XtraScrollableControl49.Controls.Add(cmbFCrotchExt)
        XtraScrollableControl49.Controls.Add(cmbHipShape)
        XtraScrollableControl49.Controls.Add(cmbSsDrop)
        XtraScrollableControl49.Controls.Add(cmbLowWaist)
        XtraScrollableControl49.Controls.Add(cmbCbDrop)
        XtraScrollableControl49.Controls.Add(cmbCfDrop)
        XtraScrollableControl49.Controls.Add(LabelControl71)
        XtraScrollableControl49.Controls.Add(LabelControl72)
        XtraScrollableControl49.Controls.Add(LabelControl73)
        XtraScrollableControl49.Controls.Add(LabelControl74)
        XtraScrollableControl49.Controls.Add(LabelControl85)
        XtraScrollableControl49.Controls.Add(LabelControl87)
        XtraScrollableControl49.Controls.Add(LabelControl88)
        XtraScrollableControl49.Controls.Add(LabelControl89)
        XtraScrollableControl49.Controls.Add(cmbSsMove)
        XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl49.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl49.Name = "XtraScrollableControl49"
        XtraScrollableControl49.Size = New System.Drawing.Size(223, 355)
        XtraScrollableControl49.TabIndex = 0
        LabelControl2.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl2.Appearance.Options.UseBackColor = True
        LabelControl2.Appearance.Options.UseFont = True
        LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl2.Location = New System.Drawing.Point(31, 49)
        LabelControl2.Name = "LabelControl2"
        LabelControl2.Size = New System.Drawing.Size(134, 2)
        LabelControl2.TabIndex = 114
        LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl1.Appearance.Options.UseBackColor = True
        LabelControl1.Appearance.Options.UseFont = True
        LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl1.Location = New System.Drawing.Point(31, 158)
        LabelControl1.Name = "LabelControl1"
        LabelControl1.Size = New System.Drawing.Size(134, 2)
        LabelControl1.TabIndex = 113
        LabelControl83.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl83.Appearance.Options.UseBackColor = True
        LabelControl83.Appearance.Options.UseFont = True
        LabelControl83.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl83.Location = New System.Drawing.Point(31, 246)
        LabelControl83.Name = "LabelControl83"
        LabelControl83.Size = New System.Drawing.Size(134, 2)
        LabelControl83.TabIndex = 112
        cmbHipDepth.Location = New System.Drawing.Point(140, 314)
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
        cmbHipDepth.TabIndex = 37
        LabelControl79.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl79.Appearance.Options.UseFont = True
        LabelControl79.Location = New System.Drawing.Point(17, 317)
        LabelControl79.Name = "LabelControl79"
        LabelControl79.Size = New System.Drawing.Size(70, 16)
        LabelControl79.TabIndex = 36
        LabelControl79.Text = "Hip Depth:"
        cmbBCrotchExt.Location = New System.Drawing.Point(141, 206)
        cmbBCrotchExt.Name = "cmbBCrotchExt"
        cmbBCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBCrotchExt.Properties.Appearance.Options.UseFont = True
        cmbBCrotchExt.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBCrotchExt.Properties.DropDownRows = 15
        cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBCrotchExt.Size = New System.Drawing.Size(63, 22)
        cmbBCrotchExt.TabIndex = 34
        cmbFCrotchExt.Location = New System.Drawing.Point(141, 177)
        cmbFCrotchExt.Name = "cmbFCrotchExt"
        cmbFCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFCrotchExt.Properties.Appearance.Options.UseFont = True
        cmbFCrotchExt.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFCrotchExt.Properties.DropDownRows = 15
        cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFCrotchExt.Size = New System.Drawing.Size(63, 22)
        cmbFCrotchExt.TabIndex = 33
        cmbHipShape.Location = New System.Drawing.Point(141, 288)
        cmbHipShape.Name = "cmbHipShape"
        cmbHipShape.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHipShape.Properties.Appearance.Options.UseFont = True
        cmbHipShape.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHipShape.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipShape.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipShape.Properties.DropDownRows = 15
        cmbHipShape.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipShape.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHipShape.Size = New System.Drawing.Size(63, 22)
        cmbHipShape.TabIndex = 32
        cmbSsDrop.Location = New System.Drawing.Point(141, 119)
        cmbSsDrop.Name = "cmbSsDrop"
        cmbSsDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSsDrop.Properties.Appearance.Options.UseFont = True
        cmbSsDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSsDrop.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSsDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSsDrop.Properties.DropDownRows = 15
        cmbSsDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSsDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSsDrop.Size = New System.Drawing.Size(63, 22)
        cmbSsDrop.TabIndex = 32
        cmbLowWaist.Location = New System.Drawing.Point(141, 262)
        cmbLowWaist.Name = "cmbLowWaist"
        cmbLowWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbLowWaist.Properties.Appearance.Options.UseFont = True
        cmbLowWaist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLowWaist.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLowWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLowWaist.Properties.DropDownRows = 15
        cmbLowWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLowWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLowWaist.Size = New System.Drawing.Size(63, 22)
        cmbLowWaist.TabIndex = 31
        cmbCbDrop.Location = New System.Drawing.Point(141, 93)
        cmbCbDrop.Name = "cmbCbDrop"
        cmbCbDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCbDrop.Properties.Appearance.Options.UseFont = True
        cmbCbDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCbDrop.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCbDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCbDrop.Properties.DropDownRows = 15
        cmbCbDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCbDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCbDrop.Size = New System.Drawing.Size(63, 22)
        cmbCbDrop.TabIndex = 31
        cmbCfDrop.Location = New System.Drawing.Point(141, 68)
        cmbCfDrop.Name = "cmbCfDrop"
        cmbCfDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCfDrop.Properties.Appearance.Options.UseFont = True
        cmbCfDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCfDrop.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCfDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCfDrop.Properties.DropDownRows = 15
        cmbCfDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCfDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCfDrop.Size = New System.Drawing.Size(63, 22)
        cmbCfDrop.TabIndex = 30
        LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl71.Appearance.Options.UseFont = True
        LabelControl71.Location = New System.Drawing.Point(18, 209)
        LabelControl71.Name = "LabelControl71"
        LabelControl71.Size = New System.Drawing.Size(112, 16)
        LabelControl71.TabIndex = 28
        LabelControl71.Text = "Back Crotch Ext:"
        LabelControl72.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl72.Appearance.Options.UseFont = True
        LabelControl72.Location = New System.Drawing.Point(18, 291)
        LabelControl72.Name = "LabelControl72"
        LabelControl72.Size = New System.Drawing.Size(72, 16)
        LabelControl72.TabIndex = 26
        LabelControl72.Text = "Hip Shape:"
        LabelControl73.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl73.Appearance.Options.UseFont = True
        LabelControl73.Location = New System.Drawing.Point(18, 180)
        LabelControl73.Name = "LabelControl73"
        LabelControl73.Size = New System.Drawing.Size(116, 16)
        LabelControl73.TabIndex = 27
        LabelControl73.Text = "Front Crotch Ext:"
        LabelControl74.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl74.Appearance.Options.UseFont = True
        LabelControl74.Location = New System.Drawing.Point(16, 265)
        LabelControl74.Name = "LabelControl74"
        LabelControl74.Size = New System.Drawing.Size(78, 16)
        LabelControl74.TabIndex = 25
        LabelControl74.Text = "Pant Waist:"
        LabelControl85.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl85.Appearance.Options.UseFont = True
        LabelControl85.Location = New System.Drawing.Point(18, 122)
        LabelControl85.Name = "LabelControl85"
        LabelControl85.Size = New System.Drawing.Size(112, 16)
        LabelControl85.TabIndex = 26
        LabelControl85.Text = "Side/Waist Drop:"
        LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl87.Appearance.Options.UseFont = True
        LabelControl87.Location = New System.Drawing.Point(18, 96)
        LabelControl87.Name = "LabelControl87"
        LabelControl87.Size = New System.Drawing.Size(101, 16)
        LabelControl87.TabIndex = 25
        LabelControl87.Text = "Cb/Waist Drop:"
        LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl88.Appearance.Options.UseFont = True
        LabelControl88.Location = New System.Drawing.Point(17, 71)
        LabelControl88.Name = "LabelControl88"
        LabelControl88.Size = New System.Drawing.Size(98, 16)
        LabelControl88.TabIndex = 24
        LabelControl88.Text = "Cf/Waist Drop:"
        LabelControl89.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl89.Appearance.Options.UseFont = True
        LabelControl89.Location = New System.Drawing.Point(17, 16)
        LabelControl89.Name = "LabelControl89"
        LabelControl89.Size = New System.Drawing.Size(108, 16)
        LabelControl89.TabIndex = 23
        LabelControl89.Text = "Sideseam Move:"
        cmbSsMove.Location = New System.Drawing.Point(141, 13)
        cmbSsMove.Name = "cmbSsMove"
        cmbSsMove.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSsMove.Properties.Appearance.Options.UseFont = True
        cmbSsMove.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSsMove.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSsMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSsMove.Properties.DropDownRows = 15
        cmbSsMove.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSsMove.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSsMove.Size = New System.Drawing.Size(63, 22)
        cmbSsMove.TabIndex = 22
        GroupControl47.Appearance.BackColor = System.Drawing.Color.White
        GroupControl47.Appearance.Options.UseBackColor = True
        GroupControl47.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl47.AppearanceCaption.Options.UseFont = True
        GroupControl47.Controls.Add(XtraScrollableControl46)
        GroupControl47.Location = New System.Drawing.Point(500, 114)
        GroupControl47.Name = "GroupControl47"
        GroupControl47.Size = New System.Drawing.Size(233, 84)
        GroupControl47.TabIndex = 14
        GroupControl47.Text = "Yoke Depth"
        XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl46.Appearance.Options.UseBackColor = True
        XtraScrollableControl46.Controls.Add(LabelControl56)
        XtraScrollableControl46.Controls.Add(cmbLYokeDepth)
        XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl46.Name = "XtraScrollableControl46"
        XtraScrollableControl46.Size = New System.Drawing.Size(229, 59)
        XtraScrollableControl46.TabIndex = 0
        LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl56.Appearance.Options.UseFont = True
        LabelControl56.Location = New System.Drawing.Point(17, 18)
        LabelControl56.Name = "LabelControl56"
        LabelControl56.Size = New System.Drawing.Size(82, 16)
        LabelControl56.TabIndex = 23
        LabelControl56.Text = "Yoke Depth:"
        cmbLYokeDepth.Location = New System.Drawing.Point(128, 15)
        cmbLYokeDepth.Name = "cmbLYokeDepth"
        cmbLYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbLYokeDepth.Properties.Appearance.Options.UseFont = True
        cmbLYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLYokeDepth.Properties.DropDownRows = 15
        cmbLYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLYokeDepth.Size = New System.Drawing.Size(77, 22)
        cmbLYokeDepth.TabIndex = 22
        GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        GroupControl44.Appearance.Options.UseBackColor = True
        GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl44.AppearanceCaption.Options.UseFont = True
        GroupControl44.Controls.Add(XtraScrollableControl43)
        GroupControl44.Location = New System.Drawing.Point(17, 150)
        GroupControl44.Name = "GroupControl44"
        GroupControl44.Size = New System.Drawing.Size(225, 125)
        GroupControl44.TabIndex = 13
        GroupControl44.Text = "Ease Settings"
        XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl43.Appearance.Options.UseBackColor = True
        XtraScrollableControl43.Controls.Add(cmbHipEase)
        XtraScrollableControl43.Controls.Add(cmbWaistEase)
        XtraScrollableControl43.Controls.Add(LabelControl68)
        XtraScrollableControl43.Controls.Add(LabelControl69)
        XtraScrollableControl43.Controls.Add(LabelControl70)
        XtraScrollableControl43.Controls.Add(cmbCrotchEase)
        XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl43.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl43.Name = "XtraScrollableControl43"
        XtraScrollableControl43.Size = New System.Drawing.Size(221, 100)
        XtraScrollableControl43.TabIndex = 0
        cmbHipEase.Location = New System.Drawing.Point(139, 34)
        cmbHipEase.Name = "cmbHipEase"
        cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHipEase.Properties.Appearance.Options.UseFont = True
        cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipEase.Properties.DropDownRows = 15
        cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHipEase.Size = New System.Drawing.Size(63, 22)
        cmbHipEase.TabIndex = 31
        cmbWaistEase.Location = New System.Drawing.Point(139, 9)
        cmbWaistEase.Name = "cmbWaistEase"
        cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbWaistEase.Properties.Appearance.Options.UseFont = True
        cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbWaistEase.Properties.DropDownRows = 15
        cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbWaistEase.Size = New System.Drawing.Size(63, 22)
        cmbWaistEase.TabIndex = 30
        LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl68.Appearance.Options.UseFont = True
        LabelControl68.Location = New System.Drawing.Point(17, 37)
        LabelControl68.Name = "LabelControl68"
        LabelControl68.Size = New System.Drawing.Size(62, 16)
        LabelControl68.TabIndex = 25
        LabelControl68.Text = "Hip Ease:"
        LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl69.Appearance.Options.UseFont = True
        LabelControl69.Location = New System.Drawing.Point(16, 12)
        LabelControl69.Name = "LabelControl69"
        LabelControl69.Size = New System.Drawing.Size(79, 16)
        LabelControl69.TabIndex = 24
        LabelControl69.Text = "Waist Ease:"
        LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl70.Appearance.Options.UseFont = True
        LabelControl70.Location = New System.Drawing.Point(16, 63)
        LabelControl70.Name = "LabelControl70"
        LabelControl70.Size = New System.Drawing.Size(86, 16)
        LabelControl70.TabIndex = 23
        LabelControl70.Text = "Crotch Ease:"
        cmbCrotchEase.Location = New System.Drawing.Point(139, 60)
        cmbCrotchEase.Name = "cmbCrotchEase"
        cmbCrotchEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCrotchEase.Properties.Appearance.Options.UseFont = True
        cmbCrotchEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCrotchEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCrotchEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCrotchEase.Properties.DropDownRows = 15
        cmbCrotchEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCrotchEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCrotchEase.Size = New System.Drawing.Size(63, 22)
        cmbCrotchEase.TabIndex = 22
        GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        GroupControl43.Appearance.Options.UseBackColor = True
        GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl43.AppearanceCaption.Options.UseFont = True
        GroupControl43.Controls.Add(XtraScrollableControl42)
        GroupControl43.Location = New System.Drawing.Point(17, 11)
        GroupControl43.Name = "GroupControl43"
        GroupControl43.Size = New System.Drawing.Size(225, 123)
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
        XtraScrollableControl42.Size = New System.Drawing.Size(221, 98)
        XtraScrollableControl42.TabIndex = 0
        cmbHem.Location = New System.Drawing.Point(138, 57)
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
        cmbFacings.Location = New System.Drawing.Point(138, 32)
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
    End Sub

End Class
