Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        optLPocket10.Location = New System.Drawing.Point(18, 134)
        optLPocket10.Name = "optLPocket10"
        optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket10.Properties.Appearance.Options.UseFont = True
        optLPocket10.Properties.Caption = "Front Hip"
        optLPocket10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket10.Properties.RadioGroupIndex = 1
        optLPocket10.Size = New System.Drawing.Size(105, 19)
        optLPocket10.TabIndex = 142
        optLPocket10.TabStop = False
        optLPocket10.Tag = "10"
        optLPocket10.Visible = False
        '
        'cmbRaiseWaist
        '
        cmbRaiseWaist.Enabled = False
        cmbRaiseWaist.Location = New System.Drawing.Point(30, 201)
        cmbRaiseWaist.Name = "cmbRaiseWaist"
        cmbRaiseWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbRaiseWaist.Properties.Appearance.Options.UseFont = True
        cmbRaiseWaist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbRaiseWaist.Properties.AppearanceDropDown.Options.UseFont = True
        cmbRaiseWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbRaiseWaist.Properties.DropDownRows = 15
        cmbRaiseWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRaiseWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbRaiseWaist.Size = New System.Drawing.Size(63, 20)
        cmbRaiseWaist.TabIndex = 136
        cmbRaiseWaist.Visible = False
        '
        'optLPocket4
        '
        optLPocket4.Location = New System.Drawing.Point(19, 159)
        optLPocket4.Name = "optLPocket4"
        optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket4.Properties.Appearance.Options.UseFont = True
        optLPocket4.Properties.Caption = "Control"
        optLPocket4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket4.Properties.RadioGroupIndex = 1
        optLPocket4.Size = New System.Drawing.Size(87, 19)
        optLPocket4.TabIndex = 145
        optLPocket4.TabStop = False
        optLPocket4.Tag = "4"
        optLPocket4.Visible = False
        '
        'optLPocket6
        '
        optLPocket6.Location = New System.Drawing.Point(18, 109)
        optLPocket6.Name = "optLPocket6"
        optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket6.Properties.Appearance.Options.UseFont = True
        optLPocket6.Properties.Caption = "Western"
        optLPocket6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket6.Properties.RadioGroupIndex = 1
        optLPocket6.Size = New System.Drawing.Size(105, 19)
        optLPocket6.TabIndex = 143
        optLPocket6.TabStop = False
        optLPocket6.Tag = "6"
        optLPocket6.Visible = False
        '
        'chkFKickPleat
        '
        chkFKickPleat.Enabled = False
        chkFKickPleat.Location = New System.Drawing.Point(112, 213)
        chkFKickPleat.Name = "chkFKickPleat"
        chkFKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkFKickPleat.Properties.Appearance.Options.UseFont = True
        chkFKickPleat.Properties.Caption = "Front Kick Pleat"
        chkFKickPleat.Size = New System.Drawing.Size(110, 19)
        chkFKickPleat.TabIndex = 72
        chkFKickPleat.Visible = False
        '
        'optLPocket7
        '
        optLPocket7.Location = New System.Drawing.Point(18, 59)
        optLPocket7.Name = "optLPocket7"
        optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket7.Properties.Appearance.Options.UseFont = True
        optLPocket7.Properties.Caption = "Scoop"
        optLPocket7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket7.Properties.RadioGroupIndex = 1
        optLPocket7.Size = New System.Drawing.Size(105, 19)
        optLPocket7.TabIndex = 144
        optLPocket7.TabStop = False
        optLPocket7.Tag = "7"
        optLPocket7.Visible = False
        '
        'chkCfBoxPleat
        '
        chkCfBoxPleat.Location = New System.Drawing.Point(112, 181)
        chkCfBoxPleat.Name = "chkCfBoxPleat"
        chkCfBoxPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkCfBoxPleat.Properties.Appearance.Options.UseFont = True
        chkCfBoxPleat.Properties.Caption = "Cf Box Pleat"
        chkCfBoxPleat.Size = New System.Drawing.Size(90, 19)
        chkCfBoxPleat.TabIndex = 71
        chkCfBoxPleat.Visible = False
        '
        'optFDarts3
        '
        optFDarts3.Location = New System.Drawing.Point(127, 35)
        optFDarts3.Name = "optFDarts3"
        optFDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts3.Properties.Appearance.Options.UseFont = True
        optFDarts3.Properties.Caption = "Waist"
        optFDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts3.Properties.RadioGroupIndex = 1
        optFDarts3.Size = New System.Drawing.Size(105, 19)
        optFDarts3.TabIndex = 6
        optFDarts3.TabStop = False
        optFDarts3.Tag = "3"
        optFDarts3.Visible = False
        '
        'optClosure5
        '
        optClosure5.Location = New System.Drawing.Point(112, 155)
        optClosure5.Name = "optClosure5"
        optClosure5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure5.Properties.Appearance.Options.UseFont = True
        optClosure5.Properties.Caption = "Side Zipper"
        optClosure5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optClosure5.Properties.RadioGroupIndex = 1
        optClosure5.Size = New System.Drawing.Size(120, 19)
        optClosure5.TabIndex = 70
        optClosure5.TabStop = False
        optClosure5.Tag = "5"
        optClosure5.Visible = False
        '
        'optWaistFit2
        '
        optWaistFit2.Location = New System.Drawing.Point(112, 68)
        optWaistFit2.Name = "optWaistFit2"
        optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optWaistFit2.Properties.Appearance.Options.UseFont = True
        optWaistFit2.Properties.Caption = "Semi-Fitted"
        optWaistFit2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optWaistFit2.Properties.RadioGroupIndex = 1
        optWaistFit2.Size = New System.Drawing.Size(105, 19)
        optWaistFit2.TabIndex = 67
        optWaistFit2.TabStop = False
        optWaistFit2.Tag = "2"
        optWaistFit2.Visible = False
        '
        'optClosure4
        '
        optClosure4.Location = New System.Drawing.Point(111, 93)
        optClosure4.Name = "optClosure4"
        optClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure4.Properties.Appearance.Options.UseFont = True
        optClosure4.Properties.Caption = "Back Zipper"
        optClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optClosure4.Properties.RadioGroupIndex = 1
        optClosure4.Size = New System.Drawing.Size(105, 19)
        optClosure4.TabIndex = 69
        optClosure4.TabStop = False
        optClosure4.Tag = "4"
        optClosure4.Visible = False
        '
        'optClosure6
        '
        optClosure6.Location = New System.Drawing.Point(112, 118)
        optClosure6.Name = "optClosure6"
        optClosure6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure6.Properties.Appearance.Options.UseFont = True
        optClosure6.Properties.Caption = "Back Button"
        optClosure6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optClosure6.Properties.RadioGroupIndex = 1
        optClosure6.Size = New System.Drawing.Size(105, 19)
        optClosure6.TabIndex = 68
        optClosure6.TabStop = False
        optClosure6.Tag = "6"
        optClosure6.Visible = False
        '
        'GroupControl25
        '
        GroupControl25.Appearance.BackColor = System.Drawing.Color.White
        GroupControl25.Appearance.Options.UseBackColor = True
        GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl25.AppearanceCaption.Options.UseFont = True
        GroupControl25.Controls.Add(XtraScrollableControl30)
        GroupControl25.Location = New System.Drawing.Point(519, 18)
        GroupControl25.Name = "GroupControl25"
        GroupControl25.Size = New System.Drawing.Size(242, 120)
        GroupControl25.TabIndex = 142
        GroupControl25.Text = "Neckline Shape"
        '
        'XtraScrollableControl30
        '
        XtraScrollableControl30.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl30.Appearance.Options.UseBackColor = True
        XtraScrollableControl30.Controls.Add(seBNeckLeftRight)
        XtraScrollableControl30.Controls.Add(seFNeckLeftRight)
        XtraScrollableControl30.Controls.Add(LabelControl94)
        XtraScrollableControl30.Controls.Add(btnBNeckReset)
        XtraScrollableControl30.Controls.Add(btnFNeckReset)
        XtraScrollableControl30.Controls.Add(LabelControl108)
        XtraScrollableControl30.Controls.Add(LabelControl123)
        XtraScrollableControl30.Controls.Add(LabelControl124)
        XtraScrollableControl30.Controls.Add(seBNeckUpDown)
        XtraScrollableControl30.Controls.Add(seFNeckUpDown)
        XtraScrollableControl30.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl30.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl30.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl30.Name = "XtraScrollableControl30"
        XtraScrollableControl30.Size = New System.Drawing.Size(238, 95)
        XtraScrollableControl30.TabIndex = 0
        '
        'seBNeckLeftRight
        '
        seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBNeckLeftRight.Location = New System.Drawing.Point(123, 59)
        seBNeckLeftRight.Name = "seBNeckLeftRight"
        seBNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seBNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        seBNeckLeftRight.TabIndex = 132
        '
        'seFNeckLeftRight
        '
        seFNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFNeckLeftRight.Location = New System.Drawing.Point(123, 31)
        seFNeckLeftRight.Name = "seFNeckLeftRight"
        seFNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFNeckLeftRight.Properties.Appearance.Options.UseFont = True
        seFNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seFNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        seFNeckLeftRight.TabIndex = 132
        '
        'LabelControl94
        '
        LabelControl94.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl94.Appearance.Options.UseFont = True
        LabelControl94.Location = New System.Drawing.Point(119, 7)
        LabelControl94.Name = "LabelControl94"
        LabelControl94.Size = New System.Drawing.Size(65, 16)
        LabelControl94.TabIndex = 31
        LabelControl94.Text = "Left/Right"
        '
        'btnBNeckReset
        '
        btnBNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnBNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnBNeckReset.Appearance.Options.UseBackColor = True
        btnBNeckReset.Appearance.Options.UseFont = True
        btnBNeckReset.AutoSize = True
        btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), System.Drawing.Image)
        btnBNeckReset.Location = New System.Drawing.Point(191, 57)
        btnBNeckReset.Name = "btnBNeckReset"
        btnBNeckReset.Size = New System.Drawing.Size(24, 22)
        btnBNeckReset.TabIndex = 47
        '
        'btnFNeckReset
        '
        btnFNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnFNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFNeckReset.Appearance.Options.UseBackColor = True
        btnFNeckReset.Appearance.Options.UseFont = True
        btnFNeckReset.AutoSize = True
        btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), System.Drawing.Image)
        btnFNeckReset.Location = New System.Drawing.Point(191, 29)
        btnFNeckReset.Name = "btnFNeckReset"
        btnFNeckReset.Size = New System.Drawing.Size(24, 22)
        btnFNeckReset.TabIndex = 47
        '
        'LabelControl108
        '
        LabelControl108.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl108.Appearance.Options.UseFont = True
        LabelControl108.Location = New System.Drawing.Point(55, 7)
        LabelControl108.Name = "LabelControl108"
        LabelControl108.Size = New System.Drawing.Size(59, 16)
        LabelControl108.TabIndex = 31
        LabelControl108.Text = "Up/Down"
        '
        'LabelControl123
        '
        LabelControl123.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl123.Appearance.Options.UseFont = True
        LabelControl123.Location = New System.Drawing.Point(14, 36)
        LabelControl123.Name = "LabelControl123"
        LabelControl123.Size = New System.Drawing.Size(41, 16)
        LabelControl123.TabIndex = 31
        LabelControl123.Text = "Front:"
        '
        'LabelControl124
        '
        LabelControl124.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl124.Appearance.Options.UseFont = True
        LabelControl124.Location = New System.Drawing.Point(14, 61)
        LabelControl124.Name = "LabelControl124"
        LabelControl124.Size = New System.Drawing.Size(37, 16)
        LabelControl124.TabIndex = 30
        LabelControl124.Text = "Back:"
        '
        'seBNeckUpDown
        '
        seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBNeckUpDown.Location = New System.Drawing.Point(62, 59)
        seBNeckUpDown.Name = "seBNeckUpDown"
        seBNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBNeckUpDown.Size = New System.Drawing.Size(55, 22)
        seBNeckUpDown.TabIndex = 132
        '
        'seFNeckUpDown
        '
        seFNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFNeckUpDown.Location = New System.Drawing.Point(62, 31)
        seFNeckUpDown.Name = "seFNeckUpDown"
        seFNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFNeckUpDown.Size = New System.Drawing.Size(55, 22)
        seFNeckUpDown.TabIndex = 132
        '
        'GroupControl11
        '
        GroupControl11.Appearance.BackColor = System.Drawing.Color.White
        GroupControl11.Appearance.Options.UseBackColor = True
        GroupControl11.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl11.AppearanceCaption.Options.UseFont = True
        GroupControl11.Controls.Add(XtraScrollableControl47)
        GroupControl11.Location = New System.Drawing.Point(519, 148)
        GroupControl11.Name = "GroupControl11"
        GroupControl11.Size = New System.Drawing.Size(242, 120)
        GroupControl11.TabIndex = 141
        GroupControl11.Text = "Armhole Shape"
        '
        'XtraScrollableControl47
        '
        XtraScrollableControl47.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl47.Appearance.Options.UseBackColor = True
        XtraScrollableControl47.Controls.Add(seBArmLeftRight)
        XtraScrollableControl47.Controls.Add(seFArmLeftRight)
        XtraScrollableControl47.Controls.Add(LabelControl36)
        XtraScrollableControl47.Controls.Add(btnBArmReset)
        XtraScrollableControl47.Controls.Add(btnFArmReset)
        XtraScrollableControl47.Controls.Add(LabelControl91)
        XtraScrollableControl47.Controls.Add(LabelControl37)
        XtraScrollableControl47.Controls.Add(LabelControl89)
        XtraScrollableControl47.Controls.Add(seBArmUpDown)
        XtraScrollableControl47.Controls.Add(seFArmUpDown)
        XtraScrollableControl47.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl47.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl47.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl47.Name = "XtraScrollableControl47"
        XtraScrollableControl47.Size = New System.Drawing.Size(238, 95)
        XtraScrollableControl47.TabIndex = 0
        '
        'seBArmLeftRight
        '
        seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBArmLeftRight.Location = New System.Drawing.Point(123, 59)
        seBArmLeftRight.Name = "seBArmLeftRight"
        seBArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBArmLeftRight.Properties.Appearance.Options.UseFont = True
        seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seBArmLeftRight.Size = New System.Drawing.Size(65, 22)
        seBArmLeftRight.TabIndex = 132
        '
        'seFArmLeftRight
        '
        seFArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFArmLeftRight.Location = New System.Drawing.Point(123, 31)
        seFArmLeftRight.Name = "seFArmLeftRight"
        seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seFArmLeftRight.Size = New System.Drawing.Size(65, 22)
        seFArmLeftRight.TabIndex = 132
        '
        'LabelControl36
        '
        LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl36.Appearance.Options.UseFont = True
        LabelControl36.Location = New System.Drawing.Point(119, 7)
        LabelControl36.Name = "LabelControl36"
        LabelControl36.Size = New System.Drawing.Size(65, 16)
        LabelControl36.TabIndex = 31
        LabelControl36.Text = "Left/Right"
        '
        'btnBArmReset
        '
        btnBArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnBArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnBArmReset.Appearance.Options.UseBackColor = True
        btnBArmReset.Appearance.Options.UseFont = True
        btnBArmReset.AutoSize = True
        btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), System.Drawing.Image)
        btnBArmReset.Location = New System.Drawing.Point(191, 57)
        btnBArmReset.Name = "btnBArmReset"
        btnBArmReset.Size = New System.Drawing.Size(24, 22)
        btnBArmReset.TabIndex = 47
        '
        'btnFArmReset
        '
        btnFArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnFArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFArmReset.Appearance.Options.UseBackColor = True
        btnFArmReset.Appearance.Options.UseFont = True
        btnFArmReset.AutoSize = True
        btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), System.Drawing.Image)
        btnFArmReset.Location = New System.Drawing.Point(191, 29)
        btnFArmReset.Name = "btnFArmReset"
        btnFArmReset.Size = New System.Drawing.Size(24, 22)
        btnFArmReset.TabIndex = 47
        '
        'LabelControl91
        '
        LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl91.Appearance.Options.UseFont = True
        LabelControl91.Location = New System.Drawing.Point(55, 7)
        LabelControl91.Name = "LabelControl91"
        LabelControl91.Size = New System.Drawing.Size(59, 16)
        LabelControl91.TabIndex = 31
        LabelControl91.Text = "Up/Down"
        '
        'LabelControl37
        '
        LabelControl37.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl37.Appearance.Options.UseFont = True
        LabelControl37.Location = New System.Drawing.Point(14, 36)
        LabelControl37.Name = "LabelControl37"
        LabelControl37.Size = New System.Drawing.Size(41, 16)
        LabelControl37.TabIndex = 31
        LabelControl37.Text = "Front:"
        '
        'LabelControl89
        '
        LabelControl89.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl89.Appearance.Options.UseFont = True
        LabelControl89.Location = New System.Drawing.Point(14, 61)
        LabelControl89.Name = "LabelControl89"
        LabelControl89.Size = New System.Drawing.Size(37, 16)
        LabelControl89.TabIndex = 30
        LabelControl89.Text = "Back:"
        '
        'seBArmUpDown
        '
        seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBArmUpDown.Location = New System.Drawing.Point(62, 59)
        seBArmUpDown.Name = "seBArmUpDown"
        seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBArmUpDown.Properties.Appearance.Options.UseFont = True
        seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmUpDown.Size = New System.Drawing.Size(55, 22)
        seBArmUpDown.TabIndex = 132
        '
        'seFArmUpDown
        '
        seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFArmUpDown.Location = New System.Drawing.Point(62, 31)
        seFArmUpDown.Name = "seFArmUpDown"
        seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFArmUpDown.Properties.Appearance.Options.UseFont = True
        seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmUpDown.Size = New System.Drawing.Size(55, 22)
        seFArmUpDown.TabIndex = 132
        '
        'GroupControl13
        '
        GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        GroupControl13.Appearance.Options.UseBackColor = True
        GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl13.AppearanceCaption.Options.UseFont = True
        GroupControl13.Controls.Add(XtraScrollableControl10)
        GroupControl13.Location = New System.Drawing.Point(519, 286)
        GroupControl13.Name = "GroupControl13"
        GroupControl13.Size = New System.Drawing.Size(242, 80)
        GroupControl13.TabIndex = 132
        GroupControl13.Text = "Stretch Type"
        '
        'XtraScrollableControl10
        '
        XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl10.Appearance.Options.UseBackColor = True
        XtraScrollableControl10.Controls.Add(cmbStretch)
        XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl10.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl10.Name = "XtraScrollableControl10"
        XtraScrollableControl10.Size = New System.Drawing.Size(238, 55)
        XtraScrollableControl10.TabIndex = 0
        '
        'cmbStretch
        '
        cmbStretch.Location = New System.Drawing.Point(19, 17)
        cmbStretch.Name = "cmbStretch"
        cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbStretch.Properties.Appearance.Options.UseFont = True
        cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbStretch.Properties.DropDownRows = 15
        cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbStretch.Size = New System.Drawing.Size(196, 22)
        cmbStretch.TabIndex = 34
        '
        'picBack
        '
        picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picBack.Location = New System.Drawing.Point(119, 630)
        picBack.Name = "picBack"
        picBack.Size = New System.Drawing.Size(82, 40)
        picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picBack.TabIndex = 126
        picBack.TabStop = False
        picBack.Visible = False
        '
        'picFront
        '
        picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picFront.Location = New System.Drawing.Point(31, 629)
        picFront.Name = "picFront"
        picFront.Size = New System.Drawing.Size(80, 40)
        picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picFront.TabIndex = 125
        picFront.TabStop = False
        picFront.Visible = False
        '
        'picStylePicFront
        '
        picStylePicFront.Location = New System.Drawing.Point(35, 584)
        picStylePicFront.Name = "picStylePicFront"
        picStylePicFront.Size = New System.Drawing.Size(78, 40)
        picStylePicFront.TabIndex = 123
        picStylePicFront.TabStop = False
        picStylePicFront.Visible = False
        '
        'picStylePicBack
        '
        picStylePicBack.Location = New System.Drawing.Point(119, 584)
        picStylePicBack.Name = "picStylePicBack"
        picStylePicBack.Size = New System.Drawing.Size(82, 40)
        picStylePicBack.TabIndex = 124
        picStylePicBack.TabStop = False
        picStylePicBack.Visible = False
        '
        'GroupControl47
        '
        GroupControl47.Appearance.BackColor = System.Drawing.Color.White
        GroupControl47.Appearance.Options.UseBackColor = True
        GroupControl47.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl47.AppearanceCaption.Options.UseFont = True
        GroupControl47.Controls.Add(XtraScrollableControl46)
        GroupControl47.Location = New System.Drawing.Point(21, 454)
        GroupControl47.Name = "GroupControl47"
        GroupControl47.Size = New System.Drawing.Size(231, 99)
        GroupControl47.TabIndex = 14
        GroupControl47.Text = "Yoke Depth"
        GroupControl47.Visible = False
        '
        'XtraScrollableControl46
        '
        XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl46.Appearance.Options.UseBackColor = True
        XtraScrollableControl46.Controls.Add(cmbBYokeDepth)
        XtraScrollableControl46.Controls.Add(LabelControl44)
        XtraScrollableControl46.Controls.Add(LabelControl56)
        XtraScrollableControl46.Controls.Add(cmbFYokeDepth)
        XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl46.Name = "XtraScrollableControl46"
        XtraScrollableControl46.Size = New System.Drawing.Size(227, 74)
        XtraScrollableControl46.TabIndex = 0
        '
        'cmbBYokeDepth
        '
        cmbBYokeDepth.Enabled = False
        cmbBYokeDepth.Location = New System.Drawing.Point(151, 34)
        cmbBYokeDepth.Name = "cmbBYokeDepth"
        cmbBYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBYokeDepth.Properties.Appearance.Options.UseFont = True
        cmbBYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBYokeDepth.Properties.DropDownRows = 15
        cmbBYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBYokeDepth.Size = New System.Drawing.Size(63, 22)
        cmbBYokeDepth.TabIndex = 30
        '
        'LabelControl44
        '
        LabelControl44.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl44.Appearance.Options.UseFont = True
        LabelControl44.Location = New System.Drawing.Point(20, 37)
        LabelControl44.Name = "LabelControl44"
        LabelControl44.Size = New System.Drawing.Size(74, 16)
        LabelControl44.TabIndex = 24
        LabelControl44.Text = "Back Yoke:"
        '
        'LabelControl56
        '
        LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl56.Appearance.Options.UseFont = True
        LabelControl56.Location = New System.Drawing.Point(21, 11)
        LabelControl56.Name = "LabelControl56"
        LabelControl56.Size = New System.Drawing.Size(78, 16)
        LabelControl56.TabIndex = 23
        LabelControl56.Text = "Front Yoke:"
        '
        'cmbFYokeDepth
        '
        cmbFYokeDepth.Enabled = False
        cmbFYokeDepth.Location = New System.Drawing.Point(151, 8)
        cmbFYokeDepth.Name = "cmbFYokeDepth"
        cmbFYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFYokeDepth.Properties.Appearance.Options.UseFont = True
        cmbFYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFYokeDepth.Properties.DropDownRows = 15
        cmbFYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFYokeDepth.Size = New System.Drawing.Size(63, 22)
        cmbFYokeDepth.TabIndex = 22
        '
        'GroupControl44
        '
        GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        GroupControl44.Appearance.Options.UseBackColor = True
        GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl44.AppearanceCaption.Options.UseFont = True
        GroupControl44.Controls.Add(XtraScrollableControl43)
        GroupControl44.Location = New System.Drawing.Point(21, 147)
        GroupControl44.Name = "GroupControl44"
        GroupControl44.Size = New System.Drawing.Size(231, 122)
        GroupControl44.TabIndex = 13
        GroupControl44.Text = "Ease Settings"
        '
        'XtraScrollableControl43
        '
        XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl43.Appearance.Options.UseBackColor = True
        XtraScrollableControl43.Controls.Add(cmbHipEase)
        XtraScrollableControl43.Controls.Add(cmbWaistEase)
        XtraScrollableControl43.Controls.Add(LabelControl68)
        XtraScrollableControl43.Controls.Add(LabelControl69)
        XtraScrollableControl43.Controls.Add(LabelControl70)
        XtraScrollableControl43.Controls.Add(cmbChestEase)
        XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl43.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl43.Name = "XtraScrollableControl43"
        XtraScrollableControl43.Size = New System.Drawing.Size(227, 97)
        XtraScrollableControl43.TabIndex = 0
        '
        'cmbHipEase
        '
        cmbHipEase.Location = New System.Drawing.Point(151, 61)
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
        '
        'cmbWaistEase
        '
        cmbWaistEase.Location = New System.Drawing.Point(151, 36)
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
        '
        'LabelControl68
        '
        LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl68.Appearance.Options.UseFont = True
        LabelControl68.Location = New System.Drawing.Point(20, 64)
        LabelControl68.Name = "LabelControl68"
        LabelControl68.Size = New System.Drawing.Size(62, 16)
        LabelControl68.TabIndex = 25
        LabelControl68.Text = "Hip Ease:"
        '
        'LabelControl69
        '
        LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl69.Appearance.Options.UseFont = True
        LabelControl69.Location = New System.Drawing.Point(19, 39)
        LabelControl69.Name = "LabelControl69"
        LabelControl69.Size = New System.Drawing.Size(79, 16)
        LabelControl69.TabIndex = 24
        LabelControl69.Text = "Waist Ease:"
    End Sub

End Class
