Partial Class frmSheaths
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        cmbGodetHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbGodetHeight.Properties.Appearance.Options.UseFont = True
        cmbGodetHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbGodetHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbGodetHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbGodetHeight.Properties.DropDownRows = 15
        cmbGodetHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbGodetHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbGodetHeight.Size = New System.Drawing.Size(63, 22)
        cmbGodetHeight.TabIndex = 32
        '
        'cmbRuffleGathers
        '
        cmbRuffleGathers.Enabled = False
        cmbRuffleGathers.Location = New System.Drawing.Point(145, 37)
        cmbRuffleGathers.Name = "cmbRuffleGathers"
        cmbRuffleGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbRuffleGathers.Properties.Appearance.Options.UseFont = True
        cmbRuffleGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbRuffleGathers.Properties.AppearanceDropDown.Options.UseFont = True
        cmbRuffleGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbRuffleGathers.Properties.DropDownRows = 15
        cmbRuffleGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRuffleGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbRuffleGathers.Size = New System.Drawing.Size(63, 22)
        cmbRuffleGathers.TabIndex = 30
        '
        'LabelControl109
        '
        LabelControl109.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl109.Appearance.Options.UseFont = True
        LabelControl109.Location = New System.Drawing.Point(13, 282)
        LabelControl109.Name = "LabelControl109"
        LabelControl109.Size = New System.Drawing.Size(89, 16)
        LabelControl109.TabIndex = 42
        LabelControl109.Text = "Train Length:"
        '
        'cmbTrainLength
        '
        cmbTrainLength.Enabled = False
        cmbTrainLength.Location = New System.Drawing.Point(145, 279)
        cmbTrainLength.Name = "cmbTrainLength"
        cmbTrainLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbTrainLength.Properties.Appearance.Options.UseFont = True
        cmbTrainLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbTrainLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbTrainLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbTrainLength.Properties.DropDownRows = 15
        cmbTrainLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbTrainLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbTrainLength.Size = New System.Drawing.Size(63, 22)
        cmbTrainLength.TabIndex = 43
        '
        'LabelControl73
        '
        LabelControl73.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl73.Appearance.Options.UseFont = True
        LabelControl73.Location = New System.Drawing.Point(14, 67)
        LabelControl73.Name = "LabelControl73"
        LabelControl73.Size = New System.Drawing.Size(124, 16)
        LabelControl73.TabIndex = 26
        LabelControl73.Text = "Hem Shape Depth:"
        '
        'LabelControl55
        '
        LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl55.Appearance.Options.UseFont = True
        LabelControl55.Location = New System.Drawing.Point(14, 156)
        LabelControl55.Name = "LabelControl55"
        LabelControl55.Size = New System.Drawing.Size(88, 16)
        LabelControl55.TabIndex = 27
        LabelControl55.Text = "Godet Width:"
        '
        'LabelControl71
        '
        LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl71.Appearance.Options.UseFont = True
        LabelControl71.Location = New System.Drawing.Point(14, 125)
        LabelControl71.Name = "LabelControl71"
        LabelControl71.Size = New System.Drawing.Size(92, 16)
        LabelControl71.TabIndex = 26
        LabelControl71.Text = "Godet Height:"
        '
        'LabelControl86
        '
        LabelControl86.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl86.Appearance.Options.UseFont = True
        LabelControl86.Location = New System.Drawing.Point(13, 40)
        LabelControl86.Name = "LabelControl86"
        LabelControl86.Size = New System.Drawing.Size(112, 16)
        LabelControl86.TabIndex = 24
        LabelControl86.Text = "Hemline Gathers:"
        '
        'LabelControl108
        '
        LabelControl108.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl108.Appearance.Options.UseFont = True
        LabelControl108.Location = New System.Drawing.Point(13, 14)
        LabelControl108.Name = "LabelControl108"
        LabelControl108.Size = New System.Drawing.Size(99, 16)
        LabelControl108.TabIndex = 23
        LabelControl108.Text = "Hemline Width:"
        '
        'cmbRuffleWidth
        '
        cmbRuffleWidth.Enabled = False
        cmbRuffleWidth.Location = New System.Drawing.Point(145, 11)
        cmbRuffleWidth.Name = "cmbRuffleWidth"
        cmbRuffleWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbRuffleWidth.Properties.Appearance.Options.UseFont = True
        cmbRuffleWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbRuffleWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbRuffleWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbRuffleWidth.Properties.DropDownRows = 15
        cmbRuffleWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRuffleWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbRuffleWidth.Size = New System.Drawing.Size(63, 22)
        cmbRuffleWidth.TabIndex = 22
        '
        'cmbKickPleat
        '
        cmbKickPleat.Enabled = False
        cmbKickPleat.Location = New System.Drawing.Point(145, 209)
        cmbKickPleat.Name = "cmbKickPleat"
        cmbKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKickPleat.Properties.Appearance.Options.UseFont = True
        cmbKickPleat.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKickPleat.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKickPleat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKickPleat.Properties.DropDownRows = 15
        cmbKickPleat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKickPleat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbKickPleat.Size = New System.Drawing.Size(63, 22)
        cmbKickPleat.TabIndex = 105
        '
        'LabelControl64
        '
        LabelControl64.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl64.Appearance.Options.UseFont = True
        LabelControl64.Location = New System.Drawing.Point(14, 212)
        LabelControl64.Name = "LabelControl64"
        LabelControl64.Size = New System.Drawing.Size(90, 16)
        LabelControl64.TabIndex = 104
        LabelControl64.Text = "Kick Pleat Ht:"
        '
        'GroupControl41
        '
        GroupControl41.Appearance.BackColor = System.Drawing.Color.White
        GroupControl41.Appearance.Options.UseBackColor = True
        GroupControl41.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl41.AppearanceCaption.Options.UseFont = True
        GroupControl41.Controls.Add(XtraScrollableControl40)
        GroupControl41.Location = New System.Drawing.Point(22, 15)
        GroupControl41.Name = "GroupControl41"
        GroupControl41.Size = New System.Drawing.Size(143, 275)
        GroupControl41.TabIndex = 109
        GroupControl41.Text = "Hem Shape"
        '
        'XtraScrollableControl40
        '
        XtraScrollableControl40.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl40.Appearance.Options.UseBackColor = True
        XtraScrollableControl40.Controls.Add(optHemShape8)
        XtraScrollableControl40.Controls.Add(optHemShape9)
        XtraScrollableControl40.Controls.Add(optHemShape10)
        XtraScrollableControl40.Controls.Add(optHemShape6)
        XtraScrollableControl40.Controls.Add(optHemShape7)
        XtraScrollableControl40.Controls.Add(optHemShape5)
        XtraScrollableControl40.Controls.Add(optHemShape4)
        XtraScrollableControl40.Controls.Add(optHemShape3)
        XtraScrollableControl40.Controls.Add(optHemShape1)
        XtraScrollableControl40.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl40.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl40.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl40.Name = "XtraScrollableControl40"
        XtraScrollableControl40.Size = New System.Drawing.Size(139, 250)
        XtraScrollableControl40.TabIndex = 0
        '
        'optHemShape8
        '
        optHemShape8.Location = New System.Drawing.Point(14, 210)
        optHemShape8.Name = "optHemShape8"
        optHemShape8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape8.Properties.Appearance.Options.UseFont = True
        optHemShape8.Properties.Caption = "Fish Tail"
        optHemShape8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape8.Properties.RadioGroupIndex = 1
        optHemShape8.Size = New System.Drawing.Size(122, 20)
        optHemShape8.TabIndex = 58
        optHemShape8.TabStop = False
        optHemShape8.Tag = "8"
        '
        'optHemShape9
        '
        optHemShape9.Location = New System.Drawing.Point(14, 159)
        optHemShape9.Name = "optHemShape9"
        optHemShape9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape9.Properties.Appearance.Options.UseFont = True
        optHemShape9.Properties.Caption = "High/Low"
        optHemShape9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape9.Properties.RadioGroupIndex = 1
        optHemShape9.Size = New System.Drawing.Size(122, 20)
        optHemShape9.TabIndex = 35
        optHemShape9.TabStop = False
        optHemShape9.Tag = "9"
        '
        'optHemShape10
        '
        optHemShape10.Location = New System.Drawing.Point(14, 184)
        optHemShape10.Name = "optHemShape10"
        optHemShape10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape10.Properties.Appearance.Options.UseFont = True
        optHemShape10.Properties.Caption = "V Front/Back"
        optHemShape10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape10.Properties.RadioGroupIndex = 1
        optHemShape10.Size = New System.Drawing.Size(122, 20)
        optHemShape10.TabIndex = 34
        optHemShape10.TabStop = False
        optHemShape10.Tag = "10"
        '
        'optHemShape6
        '
        optHemShape6.Location = New System.Drawing.Point(14, 134)
        optHemShape6.Name = "optHemShape6"
        optHemShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape6.Properties.Appearance.Options.UseFont = True
        optHemShape6.Properties.Caption = "Rounded"
        optHemShape6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape6.Properties.RadioGroupIndex = 1
        optHemShape6.Size = New System.Drawing.Size(122, 20)
        optHemShape6.TabIndex = 9
        optHemShape6.TabStop = False
        optHemShape6.Tag = "6"
        '
        'optHemShape7
        '
        optHemShape7.Location = New System.Drawing.Point(14, 109)
        optHemShape7.Name = "optHemShape7"
        optHemShape7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape7.Properties.Appearance.Options.UseFont = True
        optHemShape7.Properties.Caption = "V-Back"
        optHemShape7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape7.Properties.RadioGroupIndex = 1
        optHemShape7.Size = New System.Drawing.Size(122, 20)
        optHemShape7.TabIndex = 8
        optHemShape7.TabStop = False
        optHemShape7.Tag = "7"
        '
        'optHemShape5
        '
        optHemShape5.Location = New System.Drawing.Point(14, 84)
        optHemShape5.Name = "optHemShape5"
        optHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape5.Properties.Appearance.Options.UseFont = True
        optHemShape5.Properties.Caption = "V-Side"
        optHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape5.Properties.RadioGroupIndex = 1
        optHemShape5.Size = New System.Drawing.Size(122, 20)
        optHemShape5.TabIndex = 7
        optHemShape5.TabStop = False
        optHemShape5.Tag = "5"
        '
        'optHemShape4
        '
        optHemShape4.Location = New System.Drawing.Point(14, 59)
        optHemShape4.Name = "optHemShape4"
        optHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape4.Properties.Appearance.Options.UseFont = True
        optHemShape4.Properties.Caption = "V-Center"
        optHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape4.Properties.RadioGroupIndex = 1
        optHemShape4.Size = New System.Drawing.Size(122, 20)
        optHemShape4.TabIndex = 6
        optHemShape4.TabStop = False
        optHemShape4.Tag = "4"
        '
        'optHemShape3
        '
        optHemShape3.Location = New System.Drawing.Point(14, 34)
        optHemShape3.Name = "optHemShape3"
        optHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape3.Properties.Appearance.Options.UseFont = True
        optHemShape3.Properties.Caption = "V-Front"
        optHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape3.Properties.RadioGroupIndex = 1
        optHemShape3.Size = New System.Drawing.Size(122, 20)
        optHemShape3.TabIndex = 2
        optHemShape3.TabStop = False
        optHemShape3.Tag = "3"
        '
        'optHemShape1
        '
        optHemShape1.EditValue = True
        optHemShape1.Location = New System.Drawing.Point(14, 8)
        optHemShape1.Name = "optHemShape1"
        optHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape1.Properties.Appearance.Options.UseFont = True
        optHemShape1.Properties.Caption = "Straight"
        optHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape1.Properties.RadioGroupIndex = 1
        optHemShape1.Size = New System.Drawing.Size(122, 20)
        optHemShape1.TabIndex = 0
        optHemShape1.Tag = "1"
        '
        'GroupControl40
        '
        GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        GroupControl40.Appearance.Options.UseBackColor = True
        GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl40.AppearanceCaption.Options.UseFont = True
        GroupControl40.Controls.Add(XtraScrollableControl39)
        GroupControl40.Location = New System.Drawing.Point(182, 406)
        GroupControl40.Name = "GroupControl40"
        GroupControl40.Size = New System.Drawing.Size(143, 126)
        GroupControl40.TabIndex = 108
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
        XtraScrollableControl39.Name = "XtraScrollableControl39"
        XtraScrollableControl39.Size = New System.Drawing.Size(139, 101)
        XtraScrollableControl39.TabIndex = 0
        '
        'optGodetStyle3
        '
        optGodetStyle3.Enabled = False
        optGodetStyle3.Location = New System.Drawing.Point(10, 67)
        optGodetStyle3.Name = "optGodetStyle3"
        optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle3.Properties.Appearance.Options.UseFont = True
        optGodetStyle3.Properties.Caption = "Circle"
        optGodetStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle3.Properties.RadioGroupIndex = 1
        optGodetStyle3.Size = New System.Drawing.Size(110, 20)
        optGodetStyle3.TabIndex = 2
        optGodetStyle3.TabStop = False
        optGodetStyle3.Tag = "3"
        '
        'optGodetStyle2
        '
        optGodetStyle2.Enabled = False
        optGodetStyle2.Location = New System.Drawing.Point(10, 37)
        optGodetStyle2.Name = "optGodetStyle2"
        optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle2.Properties.Appearance.Options.UseFont = True
        optGodetStyle2.Properties.Caption = "Semi-Circle"
        optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle2.Properties.RadioGroupIndex = 1
        optGodetStyle2.Size = New System.Drawing.Size(110, 20)
        optGodetStyle2.TabIndex = 1
        optGodetStyle2.TabStop = False
        optGodetStyle2.Tag = "2"
        '
        'optGodetStyle1
        '
        optGodetStyle1.EditValue = True
        optGodetStyle1.Enabled = False
        optGodetStyle1.Location = New System.Drawing.Point(10, 6)
        optGodetStyle1.Name = "optGodetStyle1"
        optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle1.Properties.Appearance.Options.UseFont = True
        optGodetStyle1.Properties.Caption = "Triangle"
        optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle1.Properties.RadioGroupIndex = 1
        optGodetStyle1.Size = New System.Drawing.Size(110, 20)
        optGodetStyle1.TabIndex = 0
        optGodetStyle1.Tag = "1"
        '
        'GroupControl39
        '
        GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        GroupControl39.Appearance.Options.UseBackColor = True
        GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl39.AppearanceCaption.Options.UseFont = True
        GroupControl39.Controls.Add(XtraScrollableControl38)
        GroupControl39.Location = New System.Drawing.Point(22, 296)
        GroupControl39.Name = "GroupControl39"
        GroupControl39.Size = New System.Drawing.Size(143, 324)
        GroupControl39.TabIndex = 106
        GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl38
        '
        XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl38.Appearance.Options.UseBackColor = True
        XtraScrollableControl38.Controls.Add(optHem10)
        XtraScrollableControl38.Controls.Add(optHem0)
        XtraScrollableControl38.Controls.Add(optHem9)
        XtraScrollableControl38.Controls.Add(optHem8)
        XtraScrollableControl38.Controls.Add(optHem7)
        XtraScrollableControl38.Controls.Add(optHem6)
        XtraScrollableControl38.Controls.Add(optHem5)
        XtraScrollableControl38.Controls.Add(optHem4)
        XtraScrollableControl38.Controls.Add(optHem3)
        XtraScrollableControl38.Controls.Add(optHem2)
        XtraScrollableControl38.Controls.Add(optHem1)
        XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl38.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl38.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl38.Name = "XtraScrollableControl38"
        XtraScrollableControl38.Size = New System.Drawing.Size(139, 299)
        XtraScrollableControl38.TabIndex = 0
        '
        'optHem10
        '
        optHem10.Location = New System.Drawing.Point(10, 259)
        optHem10.Name = "optHem10"
        optHem10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem10.Properties.Appearance.Options.UseFont = True
        optHem10.Properties.Caption = "Band"
        optHem10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem10.Properties.RadioGroupIndex = 1
        optHem10.Size = New System.Drawing.Size(117, 20)
        optHem10.TabIndex = 12
        optHem10.TabStop = False
        optHem10.Tag = "10"
        '
        'optHem0
        '
        optHem0.EditValue = True
        optHem0.Location = New System.Drawing.Point(10, 8)
        optHem0.Name = "optHem0"
        optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem0.Properties.Appearance.Options.UseFont = True
        optHem0.Properties.Caption = "None"
        optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem0.Properties.RadioGroupIndex = 1
        optHem0.Size = New System.Drawing.Size(117, 20)
        optHem0.TabIndex = 11
        optHem0.Tag = "0"
        '
        'optHem9
        '
        optHem9.Location = New System.Drawing.Point(10, 233)
        optHem9.Name = "optHem9"
        optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem9.Properties.Appearance.Options.UseFont = True
        optHem9.Properties.Caption = "Pleats"
        optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem9.Properties.RadioGroupIndex = 1
        optHem9.Size = New System.Drawing.Size(117, 20)
        optHem9.TabIndex = 10
        optHem9.TabStop = False
        optHem9.Tag = "9"
        '
        'optHem8
        '
        optHem8.Location = New System.Drawing.Point(10, 208)
        optHem8.Name = "optHem8"
        optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem8.Properties.Appearance.Options.UseFont = True
        optHem8.Properties.Caption = "Ribbing"
        optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem8.Properties.RadioGroupIndex = 1
        optHem8.Size = New System.Drawing.Size(117, 20)
        optHem8.TabIndex = 10
        optHem8.TabStop = False
        optHem8.Tag = "8"
        '
        'optHem7
        '
        optHem7.Location = New System.Drawing.Point(10, 183)
        optHem7.Name = "optHem7"
        optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem7.Properties.Appearance.Options.UseFont = True
        optHem7.Properties.Caption = "Handkerchief"
        optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem7.Properties.RadioGroupIndex = 1
        optHem7.Size = New System.Drawing.Size(117, 20)
        optHem7.TabIndex = 9
        optHem7.TabStop = False
        optHem7.Tag = "7"
        '
        'optHem6
        '
        optHem6.Location = New System.Drawing.Point(10, 158)
        optHem6.Name = "optHem6"
        optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem6.Properties.Appearance.Options.UseFont = True
        optHem6.Properties.Caption = "Godets"
        optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem6.Properties.RadioGroupIndex = 1
        optHem6.Size = New System.Drawing.Size(117, 20)
        optHem6.TabIndex = 8
        optHem6.TabStop = False
        optHem6.Tag = "6"
        '
        'optHem5
        '
        optHem5.Location = New System.Drawing.Point(10, 133)
        optHem5.Name = "optHem5"
        optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem5.Properties.Appearance.Options.UseFont = True
        optHem5.Properties.Caption = "Points"
        optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem5.Properties.RadioGroupIndex = 1
        optHem5.Size = New System.Drawing.Size(117, 20)
        optHem5.TabIndex = 7
        optHem5.TabStop = False
        optHem5.Tag = "5"
        '
        'optHem4
        '
        optHem4.Location = New System.Drawing.Point(10, 108)
        optHem4.Name = "optHem4"
        optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem4.Properties.Appearance.Options.UseFont = True
        optHem4.Properties.Caption = "Scallops"
        optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem4.Properties.RadioGroupIndex = 1
        optHem4.Size = New System.Drawing.Size(117, 20)
        optHem4.TabIndex = 6
        optHem4.TabStop = False
        optHem4.Tag = "4"
        '
        'optHem3
        '
        optHem3.Location = New System.Drawing.Point(10, 83)
        optHem3.Name = "optHem3"
        optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem3.Properties.Appearance.Options.UseFont = True
        optHem3.Properties.Caption = "Graduated"
        optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem3.Properties.RadioGroupIndex = 1
        optHem3.Size = New System.Drawing.Size(117, 20)
        optHem3.TabIndex = 2
        optHem3.TabStop = False
        optHem3.Tag = "3"
        '
        'optHem2
        '
        optHem2.Location = New System.Drawing.Point(10, 58)
        optHem2.Name = "optHem2"
        optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem2.Properties.Appearance.Options.UseFont = True
        optHem2.Properties.Caption = "Flounce"
        optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem2.Properties.RadioGroupIndex = 1
        optHem2.Size = New System.Drawing.Size(117, 20)
        optHem2.TabIndex = 1
        optHem2.TabStop = False
        optHem2.Tag = "2"
        '
        'optHem1
        '
        optHem1.Location = New System.Drawing.Point(10, 33)
        optHem1.Name = "optHem1"
        optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem1.Properties.Appearance.Options.UseFont = True
        optHem1.Properties.Caption = "Ruffle"
        optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem1.Properties.RadioGroupIndex = 1
        optHem1.Size = New System.Drawing.Size(117, 20)
        optHem1.TabIndex = 0
        optHem1.TabStop = False
        optHem1.Tag = "1"
        '
        'GroupControl5
        '
        GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        GroupControl5.Appearance.Options.UseBackColor = True
        GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl5.AppearanceCaption.Options.UseFont = True
        GroupControl5.Controls.Add(XtraScrollableControl53)
        GroupControl5.Location = New System.Drawing.Point(182, 282)
        GroupControl5.Name = "GroupControl5"
        GroupControl5.Size = New System.Drawing.Size(143, 115)
        GroupControl5.TabIndex = 34
        GroupControl5.Text = "Train Hem"
        '
        'XtraScrollableControl53
        '
        XtraScrollableControl53.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl53.Appearance.Options.UseBackColor = True
        XtraScrollableControl53.Controls.Add(optTrainHem3)
        XtraScrollableControl53.Controls.Add(optTrainHem2)
        XtraScrollableControl53.Controls.Add(optTrainHem1)
        XtraScrollableControl53.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl53.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl53.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl53.Name = "XtraScrollableControl53"
        XtraScrollableControl53.Size = New System.Drawing.Size(139, 90)
        XtraScrollableControl53.TabIndex = 0
        '
        'optTrainHem3
        '
        optTrainHem3.Enabled = False
        optTrainHem3.Location = New System.Drawing.Point(8, 58)
        optTrainHem3.Name = "optTrainHem3"
        optTrainHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optTrainHem3.Properties.Appearance.Options.UseFont = True
        optTrainHem3.Properties.Caption = "Pointed"
        optTrainHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optTrainHem3.Properties.RadioGroupIndex = 1
        optTrainHem3.Size = New System.Drawing.Size(71, 20)
        optTrainHem3.TabIndex = 2
        optTrainHem3.TabStop = False
        optTrainHem3.Tag = "3"
        '
        'optTrainHem2
        '
        optTrainHem2.Enabled = False
        optTrainHem2.Location = New System.Drawing.Point(8, 31)
        optTrainHem2.Name = "optTrainHem2"
        optTrainHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optTrainHem2.Properties.Appearance.Options.UseFont = True
        optTrainHem2.Properties.Caption = "Oval"
        optTrainHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optTrainHem2.Properties.RadioGroupIndex = 1
        optTrainHem2.Size = New System.Drawing.Size(71, 20)
        optTrainHem2.TabIndex = 1
        optTrainHem2.TabStop = False
        optTrainHem2.Tag = "2"
        '
        'optTrainHem1
        '
        optTrainHem1.EditValue = True
        optTrainHem1.Enabled = False
        optTrainHem1.Location = New System.Drawing.Point(8, 3)
        optTrainHem1.Name = "optTrainHem1"
        optTrainHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optTrainHem1.Properties.Appearance.Options.UseFont = True
        optTrainHem1.Properties.Caption = "Straight"
        optTrainHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optTrainHem1.Properties.RadioGroupIndex = 1
        optTrainHem1.Size = New System.Drawing.Size(71, 20)
        optTrainHem1.TabIndex = 0
        optTrainHem1.Tag = "1"
        '
        'GroupControl4
        '
        GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        GroupControl4.Appearance.Options.UseBackColor = True
        GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl4.AppearanceCaption.Options.UseFont = True
        GroupControl4.Controls.Add(XtraScrollableControl51)
        GroupControl4.Location = New System.Drawing.Point(182, 155)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.Size = New System.Drawing.Size(143, 115)
        GroupControl4.TabIndex = 33
        GroupControl4.Text = "Train Waist"
        '
        'XtraScrollableControl51
        '
        XtraScrollableControl51.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl51.Appearance.Options.UseBackColor = True
        XtraScrollableControl51.Controls.Add(optTrainWaist3)
        XtraScrollableControl51.Controls.Add(optTrainWaist2)
        XtraScrollableControl51.Controls.Add(optTrainWaist1)
        XtraScrollableControl51.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl51.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl51.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl51.Name = "XtraScrollableControl51"
        XtraScrollableControl51.Size = New System.Drawing.Size(139, 90)
        XtraScrollableControl51.TabIndex = 0
        XtraScrollableControl51.Tag = "2"
        '
        'optTrainWaist3
        '
        optTrainWaist3.Enabled = False
        optTrainWaist3.Location = New System.Drawing.Point(8, 54)
        optTrainWaist3.Name = "optTrainWaist3"
        optTrainWaist3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optTrainWaist3.Properties.Appearance.Options.UseFont = True
        optTrainWaist3.Properties.Caption = "Gathered"
        optTrainWaist3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optTrainWaist3.Properties.RadioGroupIndex = 1
        optTrainWaist3.Size = New System.Drawing.Size(82, 20)
        optTrainWaist3.TabIndex = 2
        optTrainWaist3.TabStop = False
        optTrainWaist3.Tag = "3"
        '
        'optTrainWaist2
        '
        optTrainWaist2.Enabled = False
        optTrainWaist2.Location = New System.Drawing.Point(8, 29)
        optTrainWaist2.Name = "optTrainWaist2"
        optTrainWaist2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optTrainWaist2.Properties.Appearance.Options.UseFont = True
        optTrainWaist2.Properties.Caption = "Pleated"
        optTrainWaist2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optTrainWaist2.Properties.RadioGroupIndex = 1
        optTrainWaist2.Size = New System.Drawing.Size(82, 20)
        optTrainWaist2.TabIndex = 1
        optTrainWaist2.TabStop = False
        optTrainWaist2.Tag = "2"
        '
        'optTrainWaist1
        '
        optTrainWaist1.EditValue = True
        optTrainWaist1.Enabled = False
        optTrainWaist1.Location = New System.Drawing.Point(8, 4)
        optTrainWaist1.Name = "optTrainWaist1"
        optTrainWaist1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optTrainWaist1.Properties.Appearance.Options.UseFont = True
        optTrainWaist1.Properties.Caption = "Fitted"
        optTrainWaist1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optTrainWaist1.Properties.RadioGroupIndex = 1
        optTrainWaist1.Size = New System.Drawing.Size(82, 20)
        optTrainWaist1.TabIndex = 0
        optTrainWaist1.Tag = "1"
        '
        'GroupControl2
        '
        GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        GroupControl2.Appearance.Options.UseBackColor = True
        GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl2.AppearanceCaption.Options.UseFont = True
        GroupControl2.Controls.Add(XtraScrollableControl22)
        GroupControl2.Location = New System.Drawing.Point(182, 17)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New System.Drawing.Size(141, 118)
        GroupControl2.TabIndex = 32
        GroupControl2.Text = "Train Style"
        '
        'XtraScrollableControl22
        '
        XtraScrollableControl22.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl22.Appearance.Options.UseBackColor = True
        XtraScrollableControl22.Controls.Add(optTrain2)
        XtraScrollableControl22.Controls.Add(optTrain1)
        XtraScrollableControl22.Controls.Add(optTrain0)
        XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl22.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl22.Name = "XtraScrollableControl22"
        XtraScrollableControl22.Size = New System.Drawing.Size(137, 93)
        XtraScrollableControl22.TabIndex = 0
        '
        'optTrain2
        '
        optTrain2.Location = New System.Drawing.Point(8, 57)
        optTrain2.Name = "optTrain2"
        optTrain2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optTrain2.Properties.Appearance.Options.UseFont = True
        optTrain2.Properties.Caption = "Detachable"
        optTrain2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    End Sub
End Class
