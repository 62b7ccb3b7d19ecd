Partial Class frmActivewear
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivewear))
        XtraScrollableControl26.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl26.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl26.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl26.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl26.Name = "XtraScrollableControl26"
        XtraScrollableControl26.Size = New System.Drawing.Size(211, 77)
        XtraScrollableControl26.TabIndex = 0
        cmbBCrotchExt.Enabled = False
        cmbBCrotchExt.Location = New System.Drawing.Point(134, 38)
        cmbBCrotchExt.Name = "cmbBCrotchExt"
        cmbBCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBCrotchExt.Properties.Appearance.Options.UseFont = True
        cmbBCrotchExt.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBCrotchExt.Properties.DropDownRows = 15
        cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBCrotchExt.Size = New System.Drawing.Size(65, 22)
        cmbBCrotchExt.TabIndex = 34
        cmbFCrotchExt.Enabled = False
        cmbFCrotchExt.Location = New System.Drawing.Point(134, 8)
        cmbFCrotchExt.Name = "cmbFCrotchExt"
        cmbFCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFCrotchExt.Properties.Appearance.Options.UseFont = True
        cmbFCrotchExt.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFCrotchExt.Properties.DropDownRows = 15
        cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFCrotchExt.Size = New System.Drawing.Size(64, 22)
        cmbFCrotchExt.TabIndex = 33
        LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl71.Appearance.Options.UseFont = True
        LabelControl71.Location = New System.Drawing.Point(10, 41)
        LabelControl71.Name = "LabelControl71"
        LabelControl71.Size = New System.Drawing.Size(112, 16)
        LabelControl71.TabIndex = 28
        LabelControl71.Text = "Back Crotch Ext:"
        LabelControl73.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl73.Appearance.Options.UseFont = True
        LabelControl73.Location = New System.Drawing.Point(9, 12)
        LabelControl73.Name = "LabelControl73"
        LabelControl73.Size = New System.Drawing.Size(116, 16)
        LabelControl73.TabIndex = 27
        LabelControl73.Text = "Front Crotch Ext:"
        GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        GroupControl12.Appearance.Options.UseBackColor = True
        GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl12.AppearanceCaption.Options.UseFont = True
        GroupControl12.Controls.Add(XtraScrollableControl59)
        GroupControl12.Location = New System.Drawing.Point(17, 204)
        GroupControl12.Name = "GroupControl12"
        GroupControl12.Size = New System.Drawing.Size(148, 184)
        GroupControl12.TabIndex = 34
        GroupControl12.Text = "Pant Length"
        XtraScrollableControl59.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl59.Appearance.Options.UseBackColor = True
        XtraScrollableControl59.Controls.Add(optPantLength5)
        XtraScrollableControl59.Controls.Add(optPantLength4)
        XtraScrollableControl59.Controls.Add(optPantLength3)
        XtraScrollableControl59.Controls.Add(optPantLength2)
        XtraScrollableControl59.Controls.Add(optPantLength1)
        XtraScrollableControl59.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl59.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl59.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl59.Name = "XtraScrollableControl59"
        XtraScrollableControl59.Size = New System.Drawing.Size(144, 159)
        XtraScrollableControl59.TabIndex = 0
        optPantLength5.EditValue = True
        optPantLength5.Enabled = False
        optPantLength5.Location = New System.Drawing.Point(12, 121)
        optPantLength5.Name = "optPantLength5"
        optPantLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength5.Properties.Appearance.Options.UseFont = True
        optPantLength5.Properties.Caption = "Pant"
        optPantLength5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optPantLength5.Properties.RadioGroupIndex = 1
        optPantLength5.Size = New System.Drawing.Size(105, 20)
        optPantLength5.TabIndex = 4
        optPantLength5.Tag = "5"
        optPantLength4.Enabled = False
        optPantLength4.Location = New System.Drawing.Point(11, 94)
        optPantLength4.Name = "optPantLength4"
        optPantLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength4.Properties.Appearance.Options.UseFont = True
        optPantLength4.Properties.Caption = "Capri"
        optPantLength4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optPantLength4.Properties.RadioGroupIndex = 1
        optPantLength4.Size = New System.Drawing.Size(105, 20)
        optPantLength4.TabIndex = 3
        optPantLength4.TabStop = False
        optPantLength4.Tag = "4"
        optPantLength3.Enabled = False
        optPantLength3.Location = New System.Drawing.Point(11, 67)
        optPantLength3.Name = "optPantLength3"
        optPantLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength3.Properties.Appearance.Options.UseFont = True
        optPantLength3.Properties.Caption = "Knee"
        optPantLength3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optPantLength3.Properties.RadioGroupIndex = 1
        optPantLength3.Size = New System.Drawing.Size(105, 20)
        optPantLength3.TabIndex = 2
        optPantLength3.TabStop = False
        optPantLength3.Tag = "3"
        optPantLength2.Enabled = False
        optPantLength2.Location = New System.Drawing.Point(11, 40)
        optPantLength2.Name = "optPantLength2"
        optPantLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength2.Properties.Appearance.Options.UseFont = True
        optPantLength2.Properties.Caption = "Bermuda"
        optPantLength2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optPantLength2.Properties.RadioGroupIndex = 1
        optPantLength2.Size = New System.Drawing.Size(105, 20)
        optPantLength2.TabIndex = 1
        optPantLength2.TabStop = False
        optPantLength2.Tag = "2"
        optPantLength1.Enabled = False
        optPantLength1.Location = New System.Drawing.Point(11, 13)
        optPantLength1.Name = "optPantLength1"
        optPantLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength1.Properties.Appearance.Options.UseFont = True
        optPantLength1.Properties.Caption = "Shorts"
        optPantLength1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optPantLength1.Properties.RadioGroupIndex = 1
        optPantLength1.Size = New System.Drawing.Size(105, 20)
        optPantLength1.TabIndex = 0
        optPantLength1.TabStop = False
        optPantLength1.Tag = "1"
        grpLegCut1.Appearance.BackColor = System.Drawing.Color.White
        grpLegCut1.Appearance.Options.UseBackColor = True
        grpLegCut1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpLegCut1.AppearanceCaption.Options.UseFont = True
        grpLegCut1.Controls.Add(grpLegCut)
        grpLegCut1.Location = New System.Drawing.Point(180, 11)
        grpLegCut1.Name = "grpLegCut1"
        grpLegCut1.Size = New System.Drawing.Size(141, 230)
        grpLegCut1.TabIndex = 29
        grpLegCut1.Text = "Pant Leg"
        grpLegCut.Appearance.BackColor = System.Drawing.Color.White
        grpLegCut.Appearance.Options.UseBackColor = True
        grpLegCut.Controls.Add(LabelControl33)
        grpLegCut.Controls.Add(optLegCut5)
        grpLegCut.Controls.Add(optLegCut3)
        grpLegCut.Controls.Add(chkPantGusset)
        grpLegCut.Controls.Add(optLegCut1)
        grpLegCut.Controls.Add(optLegCut4)
        grpLegCut.Controls.Add(optLegCut2)
        grpLegCut.Dock = System.Windows.Forms.DockStyle.Fill
        grpLegCut.Location = New System.Drawing.Point(2, 23)
        grpLegCut.LookAndFeel.UseDefaultLookAndFeel = False
        grpLegCut.Name = "grpLegCut"
        grpLegCut.Size = New System.Drawing.Size(137, 205)
        grpLegCut.TabIndex = 0
        LabelControl33.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl33.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl33.Appearance.Options.UseBackColor = True
        LabelControl33.Appearance.Options.UseFont = True
        LabelControl33.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        LabelControl33.Location = New System.Drawing.Point(14, 159)
        LabelControl33.Name = "LabelControl33"
        LabelControl33.Size = New System.Drawing.Size(100, 2)
        LabelControl33.TabIndex = 113
        optLegCut5.Enabled = False
        optLegCut5.Location = New System.Drawing.Point(9, 113)
        optLegCut5.Name = "optLegCut5"
        optLegCut5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut5.Properties.Appearance.Options.UseFont = True
        optLegCut5.Properties.Caption = "Boot Cut"
        optLegCut5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLegCut5.Properties.RadioGroupIndex = 1
        optLegCut5.Size = New System.Drawing.Size(93, 20)
        optLegCut5.TabIndex = 7
        optLegCut5.TabStop = False
        optLegCut5.Tag = "5"
        optLegCut3.Enabled = False
        optLegCut3.Location = New System.Drawing.Point(10, 88)
        optLegCut3.Name = "optLegCut3"
        optLegCut3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut3.Properties.Appearance.Options.UseFont = True
        optLegCut3.Properties.Caption = "Flared"
        optLegCut3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLegCut3.Properties.RadioGroupIndex = 1
        optLegCut3.Size = New System.Drawing.Size(93, 20)
        optLegCut3.TabIndex = 2
        optLegCut3.TabStop = False
        optLegCut3.Tag = "3"
        chkPantGusset.Enabled = False
        chkPantGusset.Location = New System.Drawing.Point(10, 171)
        chkPantGusset.Name = "chkPantGusset"
        chkPantGusset.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkPantGusset.Properties.Appearance.Options.UseFont = True
        chkPantGusset.Properties.Caption = "Crotch Gusset"
        chkPantGusset.Size = New System.Drawing.Size(119, 20)
        chkPantGusset.TabIndex = 52
        optLegCut1.EditValue = True
        optLegCut1.Enabled = False
        optLegCut1.Location = New System.Drawing.Point(10, 13)
        optLegCut1.Name = "optLegCut1"
        optLegCut1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut1.Properties.Appearance.Options.UseFont = True
        optLegCut1.Properties.Caption = "Slim Cut"
        optLegCut1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLegCut1.Properties.RadioGroupIndex = 1
        optLegCut1.Size = New System.Drawing.Size(93, 20)
        optLegCut1.TabIndex = 0
        optLegCut1.Tag = "1"
        optLegCut4.Enabled = False
        optLegCut4.Location = New System.Drawing.Point(10, 63)
        optLegCut4.Name = "optLegCut4"
        optLegCut4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut4.Properties.Appearance.Options.UseFont = True
        optLegCut4.Properties.Caption = "Straight"
        optLegCut4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLegCut4.Properties.RadioGroupIndex = 1
        optLegCut4.Size = New System.Drawing.Size(93, 20)
        optLegCut4.TabIndex = 6
        optLegCut4.TabStop = False
        optLegCut4.Tag = "4"
        optLegCut2.Enabled = False
        optLegCut2.Location = New System.Drawing.Point(10, 38)
        optLegCut2.Name = "optLegCut2"
        optLegCut2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut2.Properties.Appearance.Options.UseFont = True
        optLegCut2.Properties.Caption = "Tapered"
        optLegCut2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLegCut2.Properties.RadioGroupIndex = 1
        optLegCut2.Size = New System.Drawing.Size(93, 20)
        optLegCut2.TabIndex = 1
        optLegCut2.TabStop = False
        optLegCut2.Tag = "2"
        GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        GroupControl40.Appearance.Options.UseBackColor = True
        GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl40.AppearanceCaption.Options.UseFont = True
        GroupControl40.Controls.Add(XtraScrollableControl39)
        GroupControl40.Location = New System.Drawing.Point(180, 268)
        GroupControl40.Name = "GroupControl40"
        GroupControl40.Size = New System.Drawing.Size(141, 120)
        GroupControl40.TabIndex = 27
        GroupControl40.Text = "Godet Style"
        XtraScrollableControl39.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl39.Appearance.Options.UseBackColor = True
        XtraScrollableControl39.Controls.Add(optGodetStyle3)
        XtraScrollableControl39.Controls.Add(optGodetStyle2)
        XtraScrollableControl39.Controls.Add(optGodetStyle1)
        XtraScrollableControl39.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl39.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl39.Name = "XtraScrollableControl39"
        XtraScrollableControl39.Size = New System.Drawing.Size(137, 95)
        XtraScrollableControl39.TabIndex = 0
        optGodetStyle3.Enabled = False
        optGodetStyle3.Location = New System.Drawing.Point(11, 64)
        optGodetStyle3.Name = "optGodetStyle3"
        optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle3.Properties.Appearance.Options.UseFont = True
        optGodetStyle3.Properties.Caption = "Circle"
        optGodetStyle3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optGodetStyle3.Properties.RadioGroupIndex = 1
        optGodetStyle3.Size = New System.Drawing.Size(105, 20)
        optGodetStyle3.TabIndex = 2
        optGodetStyle3.TabStop = False
        optGodetStyle3.Tag = "3"
        optGodetStyle2.Enabled = False
        optGodetStyle2.Location = New System.Drawing.Point(11, 37)
        optGodetStyle2.Name = "optGodetStyle2"
        optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle2.Properties.Appearance.Options.UseFont = True
        optGodetStyle2.Properties.Caption = "Semi-Circle"
        optGodetStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optGodetStyle2.Properties.RadioGroupIndex = 1
        optGodetStyle2.Size = New System.Drawing.Size(105, 20)
        optGodetStyle2.TabIndex = 1
        optGodetStyle2.TabStop = False
        optGodetStyle2.Tag = "2"
        optGodetStyle1.EditValue = True
        optGodetStyle1.Enabled = False
        optGodetStyle1.Location = New System.Drawing.Point(11, 11)
        optGodetStyle1.Name = "optGodetStyle1"
        optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle1.Properties.Appearance.Options.UseFont = True
        optGodetStyle1.Properties.Caption = "Triangle"
        optGodetStyle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optGodetStyle1.Properties.RadioGroupIndex = 1
        optGodetStyle1.Size = New System.Drawing.Size(105, 20)
        optGodetStyle1.TabIndex = 0
        optGodetStyle1.Tag = "1"
        GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        GroupControl2.Appearance.Options.UseBackColor = True
        GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl2.AppearanceCaption.Options.UseFont = True
        GroupControl2.Controls.Add(XtraScrollableControl49)
        GroupControl2.Location = New System.Drawing.Point(482, 11)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New System.Drawing.Size(215, 256)
        GroupControl2.TabIndex = 24
        GroupControl2.Text = "Settings"
        XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl49.Appearance.Options.UseBackColor = True
        XtraScrollableControl49.Controls.Add(LabelControl35)
        XtraScrollableControl49.Controls.Add(cmbSkirtLength)
        XtraScrollableControl49.Controls.Add(LabelControl40)
        XtraScrollableControl49.Controls.Add(LabelControl21)
        XtraScrollableControl49.Controls.Add(cmbPantFlare)
        XtraScrollableControl49.Controls.Add(LabelControl42)
        XtraScrollableControl49.Controls.Add(cmbKneeDepth)
        XtraScrollableControl49.Controls.Add(cmbKneeWidth)
        XtraScrollableControl49.Controls.Add(cmbHemCir)
        XtraScrollableControl49.Controls.Add(LabelControl96)
        XtraScrollableControl49.Controls.Add(LabelControl98)
        XtraScrollableControl49.Controls.Add(LabelControl99)
        XtraScrollableControl49.Controls.Add(LabelControl100)
        XtraScrollableControl49.Controls.Add(cmbPantLength)
        XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl49.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl49.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl49.Name = "XtraScrollableControl49"
        XtraScrollableControl49.Size = New System.Drawing.Size(211, 231)
        XtraScrollableControl49.TabIndex = 0
        LabelControl35.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl35.Appearance.Options.UseFont = True
        LabelControl35.Location = New System.Drawing.Point(12, 41)
        LabelControl35.Name = "LabelControl35"
        LabelControl35.Size = New System.Drawing.Size(86, 16)
        LabelControl35.TabIndex = 115
        LabelControl35.Text = "Skirt Length:"
        cmbSkirtLength.Enabled = False
        cmbSkirtLength.Location = New System.Drawing.Point(134, 38)
        cmbSkirtLength.Name = "cmbSkirtLength"
        cmbSkirtLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSkirtLength.Properties.Appearance.Options.UseFont = True
        cmbSkirtLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSkirtLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSkirtLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSkirtLength.Properties.DropDownRows = 15
        cmbSkirtLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSkirtLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSkirtLength.Size = New System.Drawing.Size(64, 22)
        cmbSkirtLength.TabIndex = 114
        LabelControl40.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl40.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl40.Appearance.Options.UseBackColor = True
        LabelControl40.Appearance.Options.UseFont = True
        LabelControl40.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        LabelControl40.Location = New System.Drawing.Point(29, 180)
        LabelControl40.Name = "LabelControl40"
        LabelControl40.Size = New System.Drawing.Size(134, 2)
        LabelControl40.TabIndex = 113
        LabelControl21.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl21.Appearance.Options.UseBackColor = True
        LabelControl21.Appearance.Options.UseFont = True
        LabelControl21.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        LabelControl21.Location = New System.Drawing.Point(29, 102)
        LabelControl21.Name = "LabelControl21"
        LabelControl21.Size = New System.Drawing.Size(134, 2)
        LabelControl21.TabIndex = 112
        cmbPantFlare.Enabled = False
        cmbPantFlare.Location = New System.Drawing.Point(132, 197)
        cmbPantFlare.Name = "cmbPantFlare"
        cmbPantFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPantFlare.Properties.Appearance.Options.UseFont = True
        cmbPantFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPantFlare.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPantFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPantFlare.Properties.DropDownRows = 15
        cmbPantFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPantFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPantFlare.Size = New System.Drawing.Size(64, 22)
        cmbPantFlare.TabIndex = 59
        LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl42.Appearance.Options.UseFont = True
        LabelControl42.Location = New System.Drawing.Point(12, 200)
        LabelControl42.Name = "LabelControl42"
        LabelControl42.Size = New System.Drawing.Size(38, 16)
        LabelControl42.TabIndex = 58
        LabelControl42.Text = "Flare:"
        cmbKneeDepth.Enabled = False
        cmbKneeDepth.Location = New System.Drawing.Point(132, 144)
        cmbKneeDepth.Name = "cmbKneeDepth"
        cmbKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKneeDepth.Properties.Appearance.Options.UseFont = True
        cmbKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKneeDepth.Properties.DropDownRows = 15
        cmbKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKneeDepth.Size = New System.Drawing.Size(64, 22)
        cmbKneeDepth.TabIndex = 45
        cmbKneeWidth.Enabled = False
        cmbKneeWidth.Location = New System.Drawing.Point(133, 115)
        cmbKneeWidth.Name = "cmbKneeWidth"
        cmbKneeWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKneeWidth.Properties.Appearance.Options.UseFont = True
        cmbKneeWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKneeWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKneeWidth.Properties.DropDownRows = 15
        cmbKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKneeWidth.Size = New System.Drawing.Size(64, 22)
        cmbKneeWidth.TabIndex = 44
        cmbHemCir.Enabled = False
        cmbHemCir.Location = New System.Drawing.Point(134, 67)
        cmbHemCir.Name = "cmbHemCir"
        cmbHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHemCir.Properties.Appearance.Options.UseFont = True
        cmbHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHemCir.Properties.DropDownRows = 15
        cmbHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHemCir.Size = New System.Drawing.Size(64, 22)
        cmbHemCir.TabIndex = 43
        LabelControl96.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl96.Appearance.Options.UseFont = True
        LabelControl96.Location = New System.Drawing.Point(12, 147)
        LabelControl96.Name = "LabelControl96"
        LabelControl96.Size = New System.Drawing.Size(76, 16)
        LabelControl96.TabIndex = 42
        LabelControl96.Text = "Knee Depth"
        LabelControl98.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl98.Appearance.Options.UseFont = True
        LabelControl98.Location = New System.Drawing.Point(12, 118)
        LabelControl98.Name = "LabelControl98"
        LabelControl98.Size = New System.Drawing.Size(81, 16)
        LabelControl98.TabIndex = 41
        LabelControl98.Text = "Knee Width:"
        LabelControl99.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl99.Appearance.Options.UseFont = True
        LabelControl99.Location = New System.Drawing.Point(12, 70)
        LabelControl99.Name = "LabelControl99"
        LabelControl99.Size = New System.Drawing.Size(83, 16)
        LabelControl99.TabIndex = 40
        LabelControl99.Text = "Hem Circum:"
        LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl100.Appearance.Options.UseFont = True
        LabelControl100.Location = New System.Drawing.Point(12, 15)
        LabelControl100.Name = "LabelControl100"
        LabelControl100.Size = New System.Drawing.Size(86, 16)
        LabelControl100.TabIndex = 39
        LabelControl100.Text = "Pant Length:"
        cmbPantLength.Enabled = False
        cmbPantLength.Location = New System.Drawing.Point(134, 12)
        cmbPantLength.Name = "cmbPantLength"
        cmbPantLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPantLength.Properties.Appearance.Options.UseFont = True
        cmbPantLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPantLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPantLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPantLength.Properties.DropDownRows = 15
        cmbPantLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPantLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPantLength.Size = New System.Drawing.Size(64, 22)
        cmbPantLength.TabIndex = 38
        tabSettings.Controls.Add(CheckEdit1)
        tabSettings.Controls.Add(optBClosure4)
        tabSettings.Controls.Add(optClosure3)
        tabSettings.Controls.Add(optBClosure3)
        tabSettings.Controls.Add(optHemSweep3)
        tabSettings.Controls.Add(optClosure4)
        tabSettings.Controls.Add(optLeotardLegCut6)
        tabSettings.Controls.Add(cmbPantHemMove)
        tabSettings.Controls.Add(GroupControl43)
        tabSettings.Controls.Add(GroupControl8)
        tabSettings.Controls.Add(GroupControl42)
        tabSettings.Controls.Add(picStylePicFront)
        tabSettings.Controls.Add(GroupControl11)
        tabSettings.Controls.Add(picFront)
        tabSettings.Controls.Add(GroupControl46)
        tabSettings.Controls.Add(picBack)
        tabSettings.Controls.Add(GroupControl45)
        tabSettings.Controls.Add(picStylePicBack)
        tabSettings.Controls.Add(GroupControl44)
        tabSettings.Controls.Add(GroupControl13)
        tabSettings.Controls.Add(GroupControl21)
        tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        tabSettings.Name = "tabSettings"
        tabSettings.Size = New System.Drawing.Size(882, 706)
        tabSettings.Text = "Settings"
        CheckEdit1.Location = New System.Drawing.Point(290, 547)
        CheckEdit1.Name = "CheckEdit1"
        CheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckEdit1.Properties.Appearance.Options.UseFont = True
        CheckEdit1.Properties.Caption = "Single Breasted"
        CheckEdit1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        CheckEdit1.Properties.RadioGroupIndex = 1
        CheckEdit1.Size = New System.Drawing.Size(133, 20)
        CheckEdit1.TabIndex = 153
        CheckEdit1.TabStop = False
        CheckEdit1.Tag = "1"
        CheckEdit1.Visible = False
        optBClosure4.Location = New System.Drawing.Point(421, 601)
        optBClosure4.Name = "optBClosure4"
        optBClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBClosure4.Properties.Appearance.Options.UseFont = True
        optBClosure4.Properties.Caption = "Back Overlap"
        optBClosure4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBClosure4.Properties.RadioGroupIndex = 1
        optBClosure4.Size = New System.Drawing.Size(127, 20)
        optBClosure4.TabIndex = 148
        optBClosure4.TabStop = False
        optBClosure4.Tag = "4"
        optBClosure4.Visible = False
        optClosure3.Location = New System.Drawing.Point(421, 630)
        optClosure3.Name = "optClosure3"
        optClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure3.Properties.Appearance.Options.UseFont = True
        optClosure3.Properties.Caption = "Back Zipper"
        optClosure3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optClosure3.Properties.RadioGroupIndex = 1
        optClosure3.Size = New System.Drawing.Size(133, 20)
        optClosure3.TabIndex = 151
        optClosure3.TabStop = False
        optClosure3.Tag = "3"
        optClosure3.Visible = False
        optBClosure3.Location = New System.Drawing.Point(421, 573)
        optBClosure3.Name = "optBClosure3"
        optBClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBClosure3.Properties.Appearance.Options.UseFont = True
        optBClosure3.Properties.Caption = "Back Placket"
        optBClosure3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBClosure3.Properties.RadioGroupIndex = 1
        optBClosure3.Size = New System.Drawing.Size(127, 20)
        optBClosure3.TabIndex = 149
        optBClosure3.TabStop = False
        optBClosure3.Tag = "3"
        optBClosure3.Visible = False
        optHemSweep3.Location = New System.Drawing.Point(290, 637)
        optHemSweep3.Name = "optHemSweep3"
        optHemSweep3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        optHemSweep3.Properties.Appearance.Options.UseFont = True
        optHemSweep3.Properties.Caption = "Tapered"
        optHemSweep3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optHemSweep3.Properties.RadioGroupIndex = 1
        optHemSweep3.Size = New System.Drawing.Size(79, 20)
        optHemSweep3.TabIndex = 150
        optHemSweep3.TabStop = False
        optHemSweep3.Tag = "3"
        optHemSweep3.Visible = False
        optClosure4.Location = New System.Drawing.Point(290, 573)
        optClosure4.Name = "optClosure4"
        optClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure4.Properties.Appearance.Options.UseFont = True
        optClosure4.Properties.Caption = "Side Zipper"
        optClosure4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optClosure4.Properties.RadioGroupIndex = 1
        optClosure4.Size = New System.Drawing.Size(105, 20)
        optClosure4.TabIndex = 154
        optClosure4.TabStop = False
        optClosure4.Tag = "4"
        optClosure4.Visible = False
        optLeotardLegCut6.Enabled = False
        optLeotardLegCut6.Location = New System.Drawing.Point(290, 605)
        optLeotardLegCut6.Name = "optLeotardLegCut6"
        optLeotardLegCut6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLeotardLegCut6.Properties.Appearance.Options.UseFont = True
        optLeotardLegCut6.Properties.Caption = "Flounced"
        optLeotardLegCut6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLeotardLegCut6.Properties.RadioGroupIndex = 1
        optLeotardLegCut6.Size = New System.Drawing.Size(105, 20)
        optLeotardLegCut6.TabIndex = 152
    End Sub

End Class
