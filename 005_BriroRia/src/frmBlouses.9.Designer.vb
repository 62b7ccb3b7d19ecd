Partial Class frmBlouses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBlouses))
        optPeplum4.Size = New System.Drawing.Size(90, 19)
        optPeplum4.TabIndex = 2
        optPeplum4.TabStop = False
        optPeplum4.Tag = "4"
        optPeplum4.Visible = False
        cmbRaiseWaist.Enabled = False
        cmbRaiseWaist.Location = New System.Drawing.Point(260, 95)
        cmbRaiseWaist.Name = "cmbRaiseWaist"
        cmbRaiseWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbRaiseWaist.Properties.Appearance.Options.UseFont = True
        cmbRaiseWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbRaiseWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRaiseWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbRaiseWaist.Size = New System.Drawing.Size(63, 22)
        cmbRaiseWaist.TabIndex = 132
        cmbRaiseWaist.Visible = False
        cmbShoulderPoint.Location = New System.Drawing.Point(260, 147)
        cmbShoulderPoint.Name = "cmbShoulderPoint"
        cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderPoint.Size = New System.Drawing.Size(63, 20)
        cmbShoulderPoint.TabIndex = 134
        cmbShoulderPoint.Visible = False
        optHem3.Location = New System.Drawing.Point(20, 144)
        optHem3.Name = "optHem3"
        optHem3.Properties.Caption = "Graduated"
        optHem3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optHem3.Properties.RadioGroupIndex = 1
        optHem3.Size = New System.Drawing.Size(105, 19)
        optHem3.TabIndex = 2
        optHem3.TabStop = False
        optHem3.Tag = "3"
        optHem3.Visible = False
        cmbFlareDepth.Enabled = False
        cmbFlareDepth.Location = New System.Drawing.Point(260, 121)
        cmbFlareDepth.Name = "cmbFlareDepth"
        cmbFlareDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFlareDepth.Properties.Appearance.Options.UseFont = True
        cmbFlareDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFlareDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFlareDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFlareDepth.Size = New System.Drawing.Size(76, 22)
        cmbFlareDepth.TabIndex = 133
        cmbFlareDepth.Visible = False
        optClosure17.Location = New System.Drawing.Point(22, 169)
        optClosure17.Name = "optClosure17"
        optClosure17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure17.Properties.Appearance.Options.UseFont = True
        optClosure17.Properties.Caption = "Front Opening"
        optClosure17.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optClosure17.Properties.RadioGroupIndex = 1
        optClosure17.Size = New System.Drawing.Size(115, 20)
        optClosure17.TabIndex = 135
        optClosure17.TabStop = False
        optClosure17.Tag = "17"
        optClosure17.Visible = False
        cmbKickPleat.Enabled = False
        cmbKickPleat.Location = New System.Drawing.Point(221, 57)
        cmbKickPleat.Name = "cmbKickPleat"
        cmbKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKickPleat.Properties.Appearance.Options.UseFont = True
        cmbKickPleat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKickPleat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKickPleat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKickPleat.Size = New System.Drawing.Size(63, 22)
        cmbKickPleat.TabIndex = 114
        cmbKickPleat.Visible = False
        cmbHipDepth.Location = New System.Drawing.Point(291, 57)
        cmbHipDepth.Name = "cmbHipDepth"
        cmbHipDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHipDepth.Properties.Appearance.Options.UseFont = True
        cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHipDepth.Size = New System.Drawing.Size(63, 22)
        cmbHipDepth.TabIndex = 109
        cmbHipDepth.Visible = False
        optHemSweep3.Location = New System.Drawing.Point(221, 31)
        optHemSweep3.Name = "optHemSweep3"
        optHemSweep3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemSweep3.Properties.Appearance.Options.UseFont = True
        optHemSweep3.Properties.Caption = "Tapered"
        optHemSweep3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optHemSweep3.Properties.RadioGroupIndex = 1
        optHemSweep3.Size = New System.Drawing.Size(86, 20)
        optHemSweep3.TabIndex = 113
        optHemSweep3.TabStop = False
        optHemSweep3.Tag = "3"
        optHemSweep3.Visible = False
        GroupControl25.Appearance.BackColor = System.Drawing.Color.White
        GroupControl25.Appearance.Options.UseBackColor = True
        GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl25.AppearanceCaption.Options.UseFont = True
        GroupControl25.Controls.Add(XtraScrollableControl22)
        GroupControl25.Location = New System.Drawing.Point(518, 11)
        GroupControl25.Name = "GroupControl25"
        GroupControl25.Size = New System.Drawing.Size(225, 120)
        GroupControl25.TabIndex = 142
        GroupControl25.Text = "Neckline Shape"
        XtraScrollableControl22.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl22.Appearance.Options.UseBackColor = True
        XtraScrollableControl22.Controls.Add(seBNeckLeftRight)
        XtraScrollableControl22.Controls.Add(seFNeckLeftRight)
        XtraScrollableControl22.Controls.Add(LabelControl94)
        XtraScrollableControl22.Controls.Add(btnBNeckReset)
        XtraScrollableControl22.Controls.Add(btnFNeckReset)
        XtraScrollableControl22.Controls.Add(LabelControl108)
        XtraScrollableControl22.Controls.Add(LabelControl123)
        XtraScrollableControl22.Controls.Add(LabelControl124)
        XtraScrollableControl22.Controls.Add(seBNeckUpDown)
        XtraScrollableControl22.Controls.Add(seFNeckUpDown)
        XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl22.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl22.Name = "XtraScrollableControl22"
        XtraScrollableControl22.Size = New System.Drawing.Size(221, 95)
        XtraScrollableControl22.TabIndex = 0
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
        LabelControl94.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl94.Appearance.Options.UseFont = True
        LabelControl94.Location = New System.Drawing.Point(126, 7)
        LabelControl94.Name = "LabelControl94"
        LabelControl94.Size = New System.Drawing.Size(65, 16)
        LabelControl94.TabIndex = 31
        LabelControl94.Text = "Left/Right"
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
        LabelControl108.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl108.Appearance.Options.UseFont = True
        LabelControl108.Location = New System.Drawing.Point(62, 7)
        LabelControl108.Name = "LabelControl108"
        LabelControl108.Size = New System.Drawing.Size(59, 16)
        LabelControl108.TabIndex = 31
        LabelControl108.Text = "Up/Down"
        LabelControl123.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl123.Appearance.Options.UseFont = True
        LabelControl123.Location = New System.Drawing.Point(14, 36)
        LabelControl123.Name = "LabelControl123"
        LabelControl123.Size = New System.Drawing.Size(41, 16)
        LabelControl123.TabIndex = 31
        LabelControl123.Text = "Front:"
        LabelControl124.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl124.Appearance.Options.UseFont = True
        LabelControl124.Location = New System.Drawing.Point(14, 61)
        LabelControl124.Name = "LabelControl124"
        LabelControl124.Size = New System.Drawing.Size(37, 16)
        LabelControl124.TabIndex = 30
        LabelControl124.Text = "Back:"
        seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBNeckUpDown.Location = New System.Drawing.Point(62, 59)
        seBNeckUpDown.Name = "seBNeckUpDown"
        seBNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBNeckUpDown.Size = New System.Drawing.Size(55, 22)
        seBNeckUpDown.TabIndex = 132
        seFNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFNeckUpDown.Location = New System.Drawing.Point(62, 31)
        seFNeckUpDown.Name = "seFNeckUpDown"
        seFNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFNeckUpDown.Size = New System.Drawing.Size(55, 22)
        seFNeckUpDown.TabIndex = 132
        GroupControl11.Appearance.BackColor = System.Drawing.Color.White
        GroupControl11.Appearance.Options.UseBackColor = True
        GroupControl11.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl11.AppearanceCaption.Options.UseFont = True
        GroupControl11.Controls.Add(XtraScrollableControl48)
        GroupControl11.Location = New System.Drawing.Point(518, 141)
        GroupControl11.Name = "GroupControl11"
        GroupControl11.Size = New System.Drawing.Size(225, 120)
        GroupControl11.TabIndex = 141
        GroupControl11.Text = "Armhole Shape"
        XtraScrollableControl48.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl48.Appearance.Options.UseBackColor = True
        XtraScrollableControl48.Controls.Add(seBArmLeftRight)
        XtraScrollableControl48.Controls.Add(seFArmLeftRight)
        XtraScrollableControl48.Controls.Add(LabelControl36)
        XtraScrollableControl48.Controls.Add(btnBArmReset)
        XtraScrollableControl48.Controls.Add(btnFArmReset)
        XtraScrollableControl48.Controls.Add(LabelControl91)
        XtraScrollableControl48.Controls.Add(LabelControl92)
        XtraScrollableControl48.Controls.Add(LabelControl93)
        XtraScrollableControl48.Controls.Add(seBArmUpDown)
        XtraScrollableControl48.Controls.Add(seFArmUpDown)
        XtraScrollableControl48.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl48.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl48.Name = "XtraScrollableControl48"
        XtraScrollableControl48.Size = New System.Drawing.Size(221, 95)
        XtraScrollableControl48.TabIndex = 0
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
        LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl36.Appearance.Options.UseFont = True
        LabelControl36.Location = New System.Drawing.Point(126, 7)
        LabelControl36.Name = "LabelControl36"
        LabelControl36.Size = New System.Drawing.Size(65, 16)
        LabelControl36.TabIndex = 31
        LabelControl36.Text = "Left/Right"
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
        LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl91.Appearance.Options.UseFont = True
        LabelControl91.Location = New System.Drawing.Point(62, 7)
        LabelControl91.Name = "LabelControl91"
        LabelControl91.Size = New System.Drawing.Size(59, 16)
        LabelControl91.TabIndex = 31
        LabelControl91.Text = "Up/Down"
        LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl92.Appearance.Options.UseFont = True
        LabelControl92.Location = New System.Drawing.Point(14, 36)
        LabelControl92.Name = "LabelControl92"
        LabelControl92.Size = New System.Drawing.Size(41, 16)
        LabelControl92.TabIndex = 31
        LabelControl92.Text = "Front:"
        LabelControl93.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl93.Appearance.Options.UseFont = True
        LabelControl93.Location = New System.Drawing.Point(14, 61)
        LabelControl93.Name = "LabelControl93"
        LabelControl93.Size = New System.Drawing.Size(37, 16)
        LabelControl93.TabIndex = 30
        LabelControl93.Text = "Back:"
        seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBArmUpDown.Location = New System.Drawing.Point(62, 59)
        seBArmUpDown.Name = "seBArmUpDown"
        seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBArmUpDown.Properties.Appearance.Options.UseFont = True
        seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmUpDown.Size = New System.Drawing.Size(55, 22)
        seBArmUpDown.TabIndex = 132
        seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFArmUpDown.Location = New System.Drawing.Point(62, 31)
        seFArmUpDown.Name = "seFArmUpDown"
        seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFArmUpDown.Properties.Appearance.Options.UseFont = True
        seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmUpDown.Size = New System.Drawing.Size(55, 22)
        seFArmUpDown.TabIndex = 132
        GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        GroupControl9.Appearance.Options.UseBackColor = True
        GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl9.AppearanceCaption.Options.UseFont = True
        GroupControl9.Controls.Add(XtraScrollableControl7)
        GroupControl9.Location = New System.Drawing.Point(20, 441)
        GroupControl9.Name = "GroupControl9"
        GroupControl9.Size = New System.Drawing.Size(237, 80)
        GroupControl9.TabIndex = 127
        GroupControl9.Text = "Stretch Type"
        XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl7.Appearance.Options.UseBackColor = True
        XtraScrollableControl7.Controls.Add(cmbStretch)
        XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl7.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl7.Name = "XtraScrollableControl7"
        XtraScrollableControl7.Size = New System.Drawing.Size(233, 55)
        XtraScrollableControl7.TabIndex = 0
        cmbStretch.Location = New System.Drawing.Point(17, 9)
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
        picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picBack.Location = New System.Drawing.Point(165, 612)
        picBack.Name = "picBack"
        picBack.Size = New System.Drawing.Size(82, 40)
        picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picBack.TabIndex = 126
        picBack.TabStop = False
        picBack.Visible = False
        picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picFront.Location = New System.Drawing.Point(76, 611)
        picFront.Name = "picFront"
        picFront.Size = New System.Drawing.Size(80, 40)
        picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picFront.TabIndex = 125
        picFront.TabStop = False
        picFront.Visible = False
        picStylePicFront.Location = New System.Drawing.Point(76, 658)
        picStylePicFront.Name = "picStylePicFront"
        picStylePicFront.Size = New System.Drawing.Size(78, 40)
        picStylePicFront.TabIndex = 123
        picStylePicFront.TabStop = False
        picStylePicFront.Visible = False
        picStylePicBack.Location = New System.Drawing.Point(165, 658)
        picStylePicBack.Name = "picStylePicBack"
        picStylePicBack.Size = New System.Drawing.Size(82, 40)
        picStylePicBack.TabIndex = 124
        picStylePicBack.TabStop = False
        picStylePicBack.Visible = False
        GroupControl47.Appearance.BackColor = System.Drawing.Color.White
        GroupControl47.Appearance.Options.UseBackColor = True
        GroupControl47.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl47.AppearanceCaption.Options.UseFont = True
        GroupControl47.Controls.Add(XtraScrollableControl46)
        GroupControl47.Location = New System.Drawing.Point(518, 275)
        GroupControl47.Name = "GroupControl47"
        GroupControl47.Size = New System.Drawing.Size(225, 121)
        GroupControl47.TabIndex = 14
        GroupControl47.Text = "Yoke Depth"
        XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl46.Appearance.Options.UseBackColor = True
        XtraScrollableControl46.Controls.Add(cmbYokeGathers)
        XtraScrollableControl46.Controls.Add(LabelControl87)
        XtraScrollableControl46.Controls.Add(cmbBYokeDepth)
        XtraScrollableControl46.Controls.Add(LabelControl44)
        XtraScrollableControl46.Controls.Add(LabelControl56)
        XtraScrollableControl46.Controls.Add(cmbFYokeDepth)
        XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl46.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl46.Name = "XtraScrollableControl46"
        XtraScrollableControl46.Size = New System.Drawing.Size(221, 96)
        XtraScrollableControl46.TabIndex = 0
        cmbYokeGathers.Enabled = False
        cmbYokeGathers.Location = New System.Drawing.Point(135, 61)
        cmbYokeGathers.Name = "cmbYokeGathers"
        cmbYokeGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbYokeGathers.Properties.Appearance.Options.UseFont = True
        cmbYokeGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbYokeGathers.Properties.AppearanceDropDown.Options.UseFont = True
        cmbYokeGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbYokeGathers.Properties.DropDownRows = 15
        cmbYokeGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbYokeGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbYokeGathers.Size = New System.Drawing.Size(63, 22)
        cmbYokeGathers.TabIndex = 32
        LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl87.Appearance.Options.UseFont = True
        LabelControl87.Location = New System.Drawing.Point(15, 63)
        LabelControl87.Name = "LabelControl87"
        LabelControl87.Size = New System.Drawing.Size(94, 16)
        LabelControl87.TabIndex = 31
        LabelControl87.Text = "Yoke Gathers:"
        cmbBYokeDepth.Enabled = False
        cmbBYokeDepth.Location = New System.Drawing.Point(135, 32)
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
        LabelControl44.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl44.Appearance.Options.UseFont = True
        LabelControl44.Location = New System.Drawing.Point(15, 35)
        LabelControl44.Name = "LabelControl44"
        LabelControl44.Size = New System.Drawing.Size(74, 16)
        LabelControl44.TabIndex = 24
        LabelControl44.Text = "Back Yoke:"
        LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl56.Appearance.Options.UseFont = True
        LabelControl56.Location = New System.Drawing.Point(15, 9)
        LabelControl56.Name = "LabelControl56"
        LabelControl56.Size = New System.Drawing.Size(78, 16)
        LabelControl56.TabIndex = 23
        LabelControl56.Text = "Front Yoke:"
        cmbFYokeDepth.Enabled = False
        cmbFYokeDepth.Location = New System.Drawing.Point(135, 6)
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
        GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        GroupControl44.Appearance.Options.UseBackColor = True
        GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl44.AppearanceCaption.Options.UseFont = True
        GroupControl44.Controls.Add(XtraScrollableControl43)
        GroupControl44.Location = New System.Drawing.Point(20, 144)
        GroupControl44.Name = "GroupControl44"
        GroupControl44.Size = New System.Drawing.Size(237, 118)
        GroupControl44.TabIndex = 13
        GroupControl44.Text = "Ease Settings"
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
        XtraScrollableControl43.Size = New System.Drawing.Size(233, 93)
        XtraScrollableControl43.TabIndex = 0
        cmbHipEase.Location = New System.Drawing.Point(150, 57)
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
        cmbWaistEase.Location = New System.Drawing.Point(150, 32)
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
        LabelControl68.Location = New System.Drawing.Point(17, 63)
        LabelControl68.Name = "LabelControl68"
        LabelControl68.Size = New System.Drawing.Size(62, 16)
        LabelControl68.TabIndex = 25
        LabelControl68.Text = "Hip Ease:"
        LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl69.Appearance.Options.UseFont = True
        LabelControl69.Location = New System.Drawing.Point(16, 38)
        LabelControl69.Name = "LabelControl69"
        LabelControl69.Size = New System.Drawing.Size(79, 16)
        LabelControl69.TabIndex = 24
        LabelControl69.Text = "Waist Ease:"
        LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl70.Appearance.Options.UseFont = True
        LabelControl70.Location = New System.Drawing.Point(16, 12)
        LabelControl70.Name = "LabelControl70"
        LabelControl70.Size = New System.Drawing.Size(80, 16)
        LabelControl70.TabIndex = 23
        LabelControl70.Text = "Chest Ease:"
        cmbChestEase.Location = New System.Drawing.Point(150, 6)
        cmbChestEase.Name = "cmbChestEase"
    End Sub

End Class
