Imports System.Data.SqlServerCe
Imports CADEngineCameo.NET
Partial Public Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        XtraScrollableControl39.Name = "XtraScrollableControl39"
        XtraScrollableControl39.Size = New System.Drawing.Size(165, 87)
        XtraScrollableControl39.TabIndex = 0
        optGodetStyle3.Enabled = False
        optGodetStyle3.Location = New System.Drawing.Point(10, 58)
        optGodetStyle3.Name = "optGodetStyle3"
        optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle3.Properties.Appearance.Options.UseFont = True
        optGodetStyle3.Properties.Caption = "Circle"
        optGodetStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optGodetStyle3.Properties.RadioGroupIndex = 1
        optGodetStyle3.Size = New System.Drawing.Size(105, 20)
        optGodetStyle3.TabIndex = 2
        optGodetStyle3.TabStop = False
        optGodetStyle3.Tag = "3"
        optGodetStyle2.Enabled = False
        optGodetStyle2.Location = New System.Drawing.Point(10, 33)
        optGodetStyle2.Name = "optGodetStyle2"
        optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle2.Properties.Appearance.Options.UseFont = True
        optGodetStyle2.Properties.Caption = "Semi-Circle"
        optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optGodetStyle2.Properties.RadioGroupIndex = 1
        optGodetStyle2.Size = New System.Drawing.Size(105, 20)
        optGodetStyle2.TabIndex = 1
        optGodetStyle2.TabStop = False
        optGodetStyle2.Tag = "2"
        optGodetStyle1.EditValue = True
        optGodetStyle1.Enabled = False
        optGodetStyle1.Location = New System.Drawing.Point(10, 8)
        optGodetStyle1.Name = "optGodetStyle1"
        optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle1.Properties.Appearance.Options.UseFont = True
        optGodetStyle1.Properties.Caption = "Triangle"
        optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optGodetStyle1.Properties.RadioGroupIndex = 1
        optGodetStyle1.Size = New System.Drawing.Size(105, 20)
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
        GroupControl39.Location = New System.Drawing.Point(12, 289)
        GroupControl39.Name = "GroupControl39"
        GroupControl39.Size = New System.Drawing.Size(139, 298)
        GroupControl39.TabIndex = 54
        GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl38
        '
        XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl38.Appearance.Options.UseBackColor = True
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
        XtraScrollableControl38.Size = New System.Drawing.Size(135, 273)
        XtraScrollableControl38.TabIndex = 0
        '
        'optHem0
        '
        optHem0.EditValue = True
        optHem0.Location = New System.Drawing.Point(10, 6)
        optHem0.Name = "optHem0"
        optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem0.Properties.Appearance.Options.UseFont = True
        optHem0.Properties.Caption = "None"
        optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem0.Properties.RadioGroupIndex = 1
        optHem0.Size = New System.Drawing.Size(105, 20)
        optHem0.TabIndex = 11
        optHem0.Tag = "0"
        '
        'optHem9
        '
        optHem9.Location = New System.Drawing.Point(10, 231)
        optHem9.Name = "optHem9"
        optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem9.Properties.Appearance.Options.UseFont = True
        optHem9.Properties.Caption = "Pleats"
        optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem9.Properties.RadioGroupIndex = 1
        optHem9.Size = New System.Drawing.Size(105, 20)
        optHem9.TabIndex = 10
        optHem9.TabStop = False
        optHem9.Tag = "9"
        '
        'optHem8
        '
        optHem8.Location = New System.Drawing.Point(10, 206)
        optHem8.Name = "optHem8"
        optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem8.Properties.Appearance.Options.UseFont = True
        optHem8.Properties.Caption = "Ribbing"
        optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem8.Properties.RadioGroupIndex = 1
        optHem8.Size = New System.Drawing.Size(105, 20)
        optHem8.TabIndex = 10
        optHem8.TabStop = False
        optHem8.Tag = "8"
        '
        'optHem7
        '
        optHem7.Location = New System.Drawing.Point(10, 181)
        optHem7.Name = "optHem7"
        optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem7.Properties.Appearance.Options.UseFont = True
        optHem7.Properties.Caption = "Handkerchief"
        optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem7.Properties.RadioGroupIndex = 1
        optHem7.Size = New System.Drawing.Size(105, 20)
        optHem7.TabIndex = 9
        optHem7.TabStop = False
        optHem7.Tag = "7"
        '
        'optHem6
        '
        optHem6.Location = New System.Drawing.Point(10, 156)
        optHem6.Name = "optHem6"
        optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem6.Properties.Appearance.Options.UseFont = True
        optHem6.Properties.Caption = "Godets"
        optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem6.Properties.RadioGroupIndex = 1
        optHem6.Size = New System.Drawing.Size(105, 20)
        optHem6.TabIndex = 8
        optHem6.TabStop = False
        optHem6.Tag = "6"
        '
        'optHem5
        '
        optHem5.Location = New System.Drawing.Point(10, 131)
        optHem5.Name = "optHem5"
        optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem5.Properties.Appearance.Options.UseFont = True
        optHem5.Properties.Caption = "Points"
        optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem5.Properties.RadioGroupIndex = 1
        optHem5.Size = New System.Drawing.Size(105, 20)
        optHem5.TabIndex = 7
        optHem5.TabStop = False
        optHem5.Tag = "5"
        '
        'optHem4
        '
        optHem4.Location = New System.Drawing.Point(10, 106)
        optHem4.Name = "optHem4"
        optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem4.Properties.Appearance.Options.UseFont = True
        optHem4.Properties.Caption = "Scallops"
        optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem4.Properties.RadioGroupIndex = 1
        optHem4.Size = New System.Drawing.Size(105, 20)
        optHem4.TabIndex = 6
        optHem4.TabStop = False
        optHem4.Tag = "4"
        '
        'optHem3
        '
        optHem3.Location = New System.Drawing.Point(10, 81)
        optHem3.Name = "optHem3"
        optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem3.Properties.Appearance.Options.UseFont = True
        optHem3.Properties.Caption = "Graduated"
        optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem3.Properties.RadioGroupIndex = 1
        optHem3.Size = New System.Drawing.Size(105, 20)
        optHem3.TabIndex = 2
        optHem3.TabStop = False
        optHem3.Tag = "3"
        '
        'optHem2
        '
        optHem2.Location = New System.Drawing.Point(10, 56)
        optHem2.Name = "optHem2"
        optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem2.Properties.Appearance.Options.UseFont = True
        optHem2.Properties.Caption = "Flounce"
        optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem2.Properties.RadioGroupIndex = 1
        optHem2.Size = New System.Drawing.Size(105, 20)
        optHem2.TabIndex = 1
        optHem2.TabStop = False
        optHem2.Tag = "2"
        '
        'optHem1
        '
        optHem1.Location = New System.Drawing.Point(10, 31)
        optHem1.Name = "optHem1"
        optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem1.Properties.Appearance.Options.UseFont = True
        optHem1.Properties.Caption = "Ruffle"
        optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optHem1.Properties.RadioGroupIndex = 1
        optHem1.Size = New System.Drawing.Size(105, 20)
        optHem1.TabIndex = 0
        optHem1.TabStop = False
        optHem1.Tag = "1"
        '
        'GroupControl38
        '
        GroupControl38.Appearance.BackColor = System.Drawing.Color.White
        GroupControl38.Appearance.Options.UseBackColor = True
        GroupControl38.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl38.AppearanceCaption.Options.UseFont = True
        GroupControl38.Controls.Add(XtraScrollableControl37)
        GroupControl38.Controls.Add(cmbBHemDepth)
        GroupControl38.Controls.Add(LabelControl85)
        GroupControl38.Location = New System.Drawing.Point(516, 14)
        GroupControl38.Name = "GroupControl38"
        GroupControl38.Size = New System.Drawing.Size(244, 374)
        GroupControl38.TabIndex = 12
        GroupControl38.Text = "Settings"
        '
        'XtraScrollableControl37
        '
        XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl37.Appearance.Options.UseBackColor = True
        XtraScrollableControl37.Controls.Add(cmbBeltWidth)
        XtraScrollableControl37.Controls.Add(LabelControl53)
        XtraScrollableControl37.Controls.Add(chkCasing)
        XtraScrollableControl37.Controls.Add(cmbPleatWidth)
        XtraScrollableControl37.Controls.Add(LabelControl88)
        XtraScrollableControl37.Controls.Add(LabelControl93)
        XtraScrollableControl37.Controls.Add(LabelControl43)
        XtraScrollableControl37.Controls.Add(LabelControl92)
        XtraScrollableControl37.Controls.Add(cmbKickPleat)
        XtraScrollableControl37.Controls.Add(lblBackVent)
        XtraScrollableControl37.Controls.Add(cmbFHemDepth)
        XtraScrollableControl37.Controls.Add(cmbGodetWidth)
        XtraScrollableControl37.Controls.Add(cmbGodetHeight)
        XtraScrollableControl37.Controls.Add(cmbRuffleGathers)
        XtraScrollableControl37.Controls.Add(LabelControl74)
        XtraScrollableControl37.Controls.Add(LabelControl51)
        XtraScrollableControl37.Controls.Add(LabelControl52)
        XtraScrollableControl37.Controls.Add(LabelControl54)
        XtraScrollableControl37.Controls.Add(LabelControl55)
        XtraScrollableControl37.Controls.Add(cmbRuffleWidth)
        XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl37.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl37.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl37.Name = "XtraScrollableControl37"
        XtraScrollableControl37.Size = New System.Drawing.Size(240, 349)
        XtraScrollableControl37.TabIndex = 0
        '
        'cmbBeltWidth
        '
        cmbBeltWidth.Enabled = False
        cmbBeltWidth.Location = New System.Drawing.Point(154, 262)
        cmbBeltWidth.Name = "cmbBeltWidth"
        cmbBeltWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBeltWidth.Properties.Appearance.Options.UseFont = True
        cmbBeltWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBeltWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBeltWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBeltWidth.Properties.DropDownRows = 15
        cmbBeltWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBeltWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBeltWidth.Size = New System.Drawing.Size(63, 22)
        cmbBeltWidth.TabIndex = 140
        '
        'LabelControl53
        '
        LabelControl53.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl53.Appearance.Options.UseFont = True
        LabelControl53.Location = New System.Drawing.Point(16, 265)
        LabelControl53.Name = "LabelControl53"
        LabelControl53.Size = New System.Drawing.Size(74, 16)
        LabelControl53.TabIndex = 139
        LabelControl53.Text = "Belt Width:"
        '
        'chkCasing
        '
        chkCasing.Location = New System.Drawing.Point(47, 309)
        chkCasing.Name = "chkCasing"
        chkCasing.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkCasing.Properties.Appearance.Options.UseFont = True
        chkCasing.Properties.Caption = "Waistline Casing"
        chkCasing.Size = New System.Drawing.Size(128, 20)
        chkCasing.TabIndex = 114
        '
        'cmbPleatWidth
        '
        cmbPleatWidth.Enabled = False
        cmbPleatWidth.Location = New System.Drawing.Point(154, 236)
        cmbPleatWidth.Name = "cmbPleatWidth"
        cmbPleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPleatWidth.Properties.Appearance.Options.UseFont = True
        cmbPleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPleatWidth.Properties.DropDownRows = 15
        cmbPleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPleatWidth.Size = New System.Drawing.Size(63, 22)
        cmbPleatWidth.TabIndex = 113
        '
        'LabelControl88
        '
        LabelControl88.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl88.Appearance.Options.UseBackColor = True
        LabelControl88.Appearance.Options.UseFont = True
        LabelControl88.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl88.Location = New System.Drawing.Point(19, 109)
        LabelControl88.Name = "LabelControl88"
        LabelControl88.Size = New System.Drawing.Size(175, 2)
        LabelControl88.TabIndex = 41
        '
        'LabelControl93
        '
        LabelControl93.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl93.Appearance.Options.UseFont = True
        LabelControl93.Location = New System.Drawing.Point(16, 238)
        LabelControl93.Name = "LabelControl93"
        LabelControl93.Size = New System.Drawing.Size(82, 16)
        LabelControl93.TabIndex = 112
        LabelControl93.Text = "Pleat Width:"
        '
        'LabelControl43
        '
        LabelControl43.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl43.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl43.Appearance.Options.UseBackColor = True
        LabelControl43.Appearance.Options.UseFont = True
        LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl43.Location = New System.Drawing.Point(20, 298)
        LabelControl43.Name = "LabelControl43"
        LabelControl43.Size = New System.Drawing.Size(175, 2)
        LabelControl43.TabIndex = 40
        '
        'LabelControl92
        '
        LabelControl92.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl92.Appearance.Options.UseBackColor = True
        LabelControl92.Appearance.Options.UseFont = True
        LabelControl92.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl92.Location = New System.Drawing.Point(20, 188)
        LabelControl92.Name = "LabelControl92"
        LabelControl92.Size = New System.Drawing.Size(175, 2)
        LabelControl92.TabIndex = 40
        '
        'cmbKickPleat
        '
        cmbKickPleat.Enabled = False
        cmbKickPleat.Location = New System.Drawing.Point(154, 210)
        cmbKickPleat.Name = "cmbKickPleat"
        cmbKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKickPleat.Properties.Appearance.Options.UseFont = True
        cmbKickPleat.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKickPleat.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKickPleat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKickPleat.Properties.DropDownRows = 15
        cmbKickPleat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKickPleat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKickPleat.Size = New System.Drawing.Size(63, 22)
        cmbKickPleat.TabIndex = 39
        '
        'lblBackVent
        '
        lblBackVent.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblBackVent.Appearance.Options.UseFont = True
        lblBackVent.Location = New System.Drawing.Point(16, 212)
        lblBackVent.Name = "lblBackVent"
        lblBackVent.Size = New System.Drawing.Size(93, 16)
        lblBackVent.TabIndex = 38
        lblBackVent.Text = "Back Vent Ht:"
        '
        'cmbFHemDepth
        '
        cmbFHemDepth.Enabled = False
        cmbFHemDepth.Location = New System.Drawing.Point(154, 73)
        cmbFHemDepth.Name = "cmbFHemDepth"
        cmbFHemDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFHemDepth.Properties.Appearance.Options.UseFont = True
        cmbFHemDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFHemDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFHemDepth.Properties.DropDownRows = 15
        cmbFHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFHemDepth.Size = New System.Drawing.Size(63, 22)
        cmbFHemDepth.TabIndex = 32
        '
        'cmbGodetWidth
        '
        cmbGodetWidth.Enabled = False
        cmbGodetWidth.Location = New System.Drawing.Point(154, 153)
        cmbGodetWidth.Name = "cmbGodetWidth"
        cmbGodetWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbGodetWidth.Properties.Appearance.Options.UseFont = True
        cmbGodetWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbGodetWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbGodetWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbGodetWidth.Properties.DropDownRows = 15
        cmbGodetWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbGodetWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbGodetWidth.Size = New System.Drawing.Size(63, 22)
        cmbGodetWidth.TabIndex = 33
        '
        'cmbGodetHeight
        '
        cmbGodetHeight.Enabled = False
        cmbGodetHeight.Location = New System.Drawing.Point(154, 123)
        cmbGodetHeight.Name = "cmbGodetHeight"
        cmbGodetHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbGodetHeight.Properties.Appearance.Options.UseFont = True
        cmbGodetHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbGodetHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbGodetHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbGodetHeight.Properties.DropDownRows = 15
        cmbGodetHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbGodetHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbGodetHeight.Size = New System.Drawing.Size(63, 22)
        cmbGodetHeight.TabIndex = 32
        '
        'cmbRuffleGathers
        '
        cmbRuffleGathers.Enabled = False
        cmbRuffleGathers.Location = New System.Drawing.Point(154, 41)
        cmbRuffleGathers.Name = "cmbRuffleGathers"
        cmbRuffleGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbRuffleGathers.Properties.Appearance.Options.UseFont = True
        cmbRuffleGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbRuffleGathers.Properties.AppearanceDropDown.Options.UseFont = True
        cmbRuffleGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbRuffleGathers.Properties.DropDownRows = 15
        cmbRuffleGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRuffleGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbRuffleGathers.Size = New System.Drawing.Size(63, 22)
        cmbRuffleGathers.TabIndex = 30
        '
        'LabelControl74
        '
        LabelControl74.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl74.Appearance.Options.UseFont = True
        LabelControl74.Location = New System.Drawing.Point(17, 76)
        LabelControl74.Name = "LabelControl74"
        LabelControl74.Size = New System.Drawing.Size(124, 16)
        LabelControl74.TabIndex = 26
        LabelControl74.Text = "Hem Shape Depth:"
        '
        'LabelControl51
        '
        LabelControl51.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl51.Appearance.Options.UseFont = True
        LabelControl51.Location = New System.Drawing.Point(17, 156)
        LabelControl51.Name = "LabelControl51"
        LabelControl51.Size = New System.Drawing.Size(88, 16)
        LabelControl51.TabIndex = 27
        LabelControl51.Text = "Godet Width:"
        '
        'LabelControl52
        '
        LabelControl52.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl52.Appearance.Options.UseFont = True
        LabelControl52.Location = New System.Drawing.Point(17, 126)
        LabelControl52.Name = "LabelControl52"
        LabelControl52.Size = New System.Drawing.Size(92, 16)
        LabelControl52.TabIndex = 26
        LabelControl52.Text = "Godet Height:"
        '
        'LabelControl54
        '
        LabelControl54.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl54.Appearance.Options.UseFont = True
        LabelControl54.Location = New System.Drawing.Point(16, 44)
        LabelControl54.Name = "LabelControl54"
        LabelControl54.Size = New System.Drawing.Size(112, 16)
        LabelControl54.TabIndex = 24
        LabelControl54.Text = "Hemline Gathers:"
        '
        'LabelControl55
        '
        LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl55.Appearance.Options.UseFont = True
        LabelControl55.Location = New System.Drawing.Point(16, 14)
        LabelControl55.Name = "LabelControl55"
        LabelControl55.Size = New System.Drawing.Size(99, 16)
        LabelControl55.TabIndex = 23
        LabelControl55.Text = "Hemline Width:"
        '
        'cmbRuffleWidth
        '
        cmbRuffleWidth.Enabled = False
        cmbRuffleWidth.Location = New System.Drawing.Point(154, 11)
        cmbRuffleWidth.Name = "cmbRuffleWidth"
        cmbRuffleWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbRuffleWidth.Properties.Appearance.Options.UseFont = True
        cmbRuffleWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbRuffleWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbRuffleWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbRuffleWidth.Properties.DropDownRows = 15
        cmbRuffleWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRuffleWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbRuffleWidth.Size = New System.Drawing.Size(63, 22)
        cmbRuffleWidth.TabIndex = 22
        '
        'cmbBHemDepth
        '
        cmbBHemDepth.Enabled = False
        cmbBHemDepth.Location = New System.Drawing.Point(133, 376)
        cmbBHemDepth.Name = "cmbBHemDepth"
        cmbBHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBHemDepth.Size = New System.Drawing.Size(63, 20)
        cmbBHemDepth.TabIndex = 33
        cmbBHemDepth.Visible = False
        '
        'LabelControl85
        '
        LabelControl85.Location = New System.Drawing.Point(13, 379)
        LabelControl85.Name = "LabelControl85"
        LabelControl85.Size = New System.Drawing.Size(82, 13)
        LabelControl85.TabIndex = 27
        LabelControl85.Text = "Back Hem Depth:"
        LabelControl85.Visible = False
        '
        'optPeplum4
        '
        optPeplum4.Enabled = False
        optPeplum4.Location = New System.Drawing.Point(374, 567)
        optPeplum4.Name = "optPeplum4"
        optPeplum4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPeplum4.Properties.Appearance.Options.UseFont = True
        optPeplum4.Properties.Caption = "Graduated"
        optPeplum4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optPeplum4.Properties.RadioGroupIndex = 1
        optPeplum4.Size = New System.Drawing.Size(110, 20)
        optPeplum4.TabIndex = 2
        optPeplum4.TabStop = False
        optPeplum4.Tag = "4"
        optPeplum4.Visible = False
        '
        'tabSettings
        '
        tabSettings.AutoScroll = True
        tabSettings.Controls.Add(GroupControl8)
        tabSettings.Controls.Add(GroupControl25)
        tabSettings.Controls.Add(GroupControl11)
        tabSettings.Controls.Add(GroupControl13)
        tabSettings.Controls.Add(picBack)
        tabSettings.Controls.Add(picFront)
        tabSettings.Controls.Add(picStylePicFront)
        tabSettings.Controls.Add(picStylePicBack)
        tabSettings.Controls.Add(GroupControl47)
        tabSettings.Controls.Add(GroupControl44)
        tabSettings.Controls.Add(GroupControl43)
        tabSettings.Controls.Add(GroupControl46)
        tabSettings.Controls.Add(GroupControl42)
        tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        tabSettings.Name = "tabSettings"
        tabSettings.Size = New System.Drawing.Size(824, 706)
        tabSettings.Text = "Settings"
        '
        'GroupControl8
        '
        GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        GroupControl8.Appearance.Options.UseBackColor = True
        GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl8.AppearanceCaption.Options.UseFont = True
        GroupControl8.Controls.Add(optLPocket5)
        GroupControl8.Controls.Add(cmbYokeGathers)
        GroupControl8.Controls.Add(cmbShoulderPoint)
        GroupControl8.Controls.Add(optLPocket9)
        GroupControl8.Controls.Add(cmbFlareDepth)
        GroupControl8.Controls.Add(optLPocket10)
        GroupControl8.Controls.Add(cmbRaiseWaist)
        GroupControl8.Controls.Add(optLPocket4)
        GroupControl8.Controls.Add(optLPocket6)
        GroupControl8.Controls.Add(chkFKickPleat)
        GroupControl8.Controls.Add(optLPocket7)
        GroupControl8.Controls.Add(chkCfBoxPleat)
        GroupControl8.Controls.Add(optFDarts3)
        GroupControl8.Controls.Add(optClosure5)
        GroupControl8.Controls.Add(optWaistFit2)
        GroupControl8.Controls.Add(optClosure4)
        GroupControl8.Controls.Add(optClosure6)
        GroupControl8.Location = New System.Drawing.Point(532, 383)
        GroupControl8.Name = "GroupControl8"
        GroupControl8.Size = New System.Drawing.Size(227, 286)
        GroupControl8.TabIndex = 60
        GroupControl8.Visible = False
        '
        'optLPocket5
        '
        optLPocket5.Location = New System.Drawing.Point(18, 34)
        optLPocket5.Name = "optLPocket5"
        optLPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket5.Properties.Appearance.Options.UseFont = True
        optLPocket5.Properties.Caption = "Trouser"
        optLPocket5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket5.Properties.RadioGroupIndex = 1
        optLPocket5.Size = New System.Drawing.Size(105, 19)
        optLPocket5.TabIndex = 146
        optLPocket5.TabStop = False
        optLPocket5.Tag = "5"
        optLPocket5.Visible = False
        '
        'cmbYokeGathers
        '
        cmbYokeGathers.Enabled = False
        cmbYokeGathers.Location = New System.Drawing.Point(97, 238)
        cmbYokeGathers.Name = "cmbYokeGathers"
        cmbYokeGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbYokeGathers.Properties.Appearance.Options.UseFont = True
        cmbYokeGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbYokeGathers.Properties.AppearanceDropDown.Options.UseFont = True
        cmbYokeGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbYokeGathers.Properties.DropDownRows = 15
        cmbYokeGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbYokeGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbYokeGathers.Size = New System.Drawing.Size(73, 20)
        cmbYokeGathers.TabIndex = 141
        cmbYokeGathers.Visible = False
        '
        'cmbShoulderPoint
        '
        cmbShoulderPoint.Location = New System.Drawing.Point(15, 253)
        cmbShoulderPoint.Name = "cmbShoulderPoint"
        cmbShoulderPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbShoulderPoint.Properties.Appearance.Options.UseFont = True
        cmbShoulderPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbShoulderPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderPoint.Properties.DropDownRows = 15
        cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderPoint.Size = New System.Drawing.Size(63, 20)
        cmbShoulderPoint.TabIndex = 140
        cmbShoulderPoint.Visible = False
        '
        'optLPocket9
        '
        optLPocket9.Location = New System.Drawing.Point(18, 84)
        optLPocket9.Name = "optLPocket9"
        optLPocket9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket9.Properties.Appearance.Options.UseFont = True
        optLPocket9.Properties.Caption = "Jeans"
        optLPocket9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        optLPocket9.Properties.RadioGroupIndex = 1
        optLPocket9.Size = New System.Drawing.Size(75, 19)
        optLPocket9.TabIndex = 147
        optLPocket9.TabStop = False
        optLPocket9.Tag = "9"
        optLPocket9.Visible = False
        '
        'cmbFlareDepth
        '
        cmbFlareDepth.Enabled = False
        cmbFlareDepth.Location = New System.Drawing.Point(15, 227)
        cmbFlareDepth.Name = "cmbFlareDepth"
        cmbFlareDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFlareDepth.Properties.Appearance.Options.UseFont = True
        cmbFlareDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFlareDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFlareDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFlareDepth.Properties.DropDownRows = 15
        cmbFlareDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFlareDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFlareDepth.Size = New System.Drawing.Size(76, 20)
        cmbFlareDepth.TabIndex = 138
        cmbFlareDepth.Visible = False
    End Sub

End Class
