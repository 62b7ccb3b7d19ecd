Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        XtraScrollableControl47.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl47.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl47.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl47.Name = "XtraScrollableControl47"
        XtraScrollableControl47.Size = New System.Drawing.Size(216, 146)
        XtraScrollableControl47.TabIndex = 0
        cmbNeckSplit.Location = New System.Drawing.Point(138, 110)
        cmbNeckSplit.Name = "cmbNeckSplit"
        cmbNeckSplit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNeckSplit.Properties.Appearance.Options.UseFont = True
        cmbNeckSplit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckSplit.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckSplit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckSplit.Properties.DropDownRows = 15
        cmbNeckSplit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckSplit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNeckSplit.Size = New System.Drawing.Size(63, 22)
        cmbNeckSplit.TabIndex = 134
        LabelControl128.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl128.Appearance.Options.UseFont = True
        LabelControl128.Location = New System.Drawing.Point(10, 113)
        LabelControl128.Name = "LabelControl128"
        LabelControl128.Size = New System.Drawing.Size(72, 16)
        LabelControl128.TabIndex = 133
        LabelControl128.Text = "Neck Split:"
        cmbNeckPoint.Location = New System.Drawing.Point(138, 84)
        cmbNeckPoint.Name = "cmbNeckPoint"
        cmbNeckPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        cmbNeckPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckPoint.Properties.DropDownRows = 15
        cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNeckPoint.Size = New System.Drawing.Size(63, 22)
        cmbNeckPoint.TabIndex = 32
        cmbNeckWidth.Location = New System.Drawing.Point(138, 58)
        cmbNeckWidth.Name = "cmbNeckWidth"
        cmbNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        cmbNeckWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNeckWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckWidth.Properties.DropDownRows = 15
        cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNeckWidth.Size = New System.Drawing.Size(63, 22)
        cmbNeckWidth.TabIndex = 31
        cmbBNeckDepth.Location = New System.Drawing.Point(138, 33)
        cmbBNeckDepth.Name = "cmbBNeckDepth"
        cmbBNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbBNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBNeckDepth.Properties.DropDownRows = 15
        cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBNeckDepth.Size = New System.Drawing.Size(63, 22)
        cmbBNeckDepth.TabIndex = 30
        LabelControl129.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl129.Appearance.Options.UseFont = True
        LabelControl129.Location = New System.Drawing.Point(10, 87)
        LabelControl129.Name = "LabelControl129"
        LabelControl129.Size = New System.Drawing.Size(76, 16)
        LabelControl129.TabIndex = 26
        LabelControl129.Text = "Neck Point:"
        LabelControl130.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl130.Appearance.Options.UseFont = True
        LabelControl130.Location = New System.Drawing.Point(10, 61)
        LabelControl130.Name = "LabelControl130"
        LabelControl130.Size = New System.Drawing.Size(81, 16)
        LabelControl130.TabIndex = 25
        LabelControl130.Text = "Neck Width:"
        LabelControl131.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl131.Appearance.Options.UseFont = True
        LabelControl131.Location = New System.Drawing.Point(9, 36)
        LabelControl131.Name = "LabelControl131"
        LabelControl131.Size = New System.Drawing.Size(118, 16)
        LabelControl131.TabIndex = 24
        LabelControl131.Text = "Back Neck Depth:"
        LabelControl132.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl132.Appearance.Options.UseFont = True
        LabelControl132.Location = New System.Drawing.Point(9, 10)
        LabelControl132.Name = "LabelControl132"
        LabelControl132.Size = New System.Drawing.Size(122, 16)
        LabelControl132.TabIndex = 23
        LabelControl132.Text = "Front Neck Depth:"
        cmbFNeckDepth.EditValue = ""
        cmbFNeckDepth.Location = New System.Drawing.Point(138, 7)
        cmbFNeckDepth.Name = "cmbFNeckDepth"
        cmbFNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbFNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFNeckDepth.Properties.DropDownRows = 15
        cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFNeckDepth.Size = New System.Drawing.Size(63, 22)
        cmbFNeckDepth.TabIndex = 22
        XtraTabPage1.Controls.Add(Me.grpUYoke)
        XtraTabPage1.Name = "XtraTabPage1"
        XtraTabPage1.PageVisible = False
        XtraTabPage1.Size = New System.Drawing.Size(891, 704)
        XtraTabPage1.Text = "Extras"
        grpUYoke.Appearance.BackColor = System.Drawing.Color.White
        grpUYoke.Appearance.Options.UseBackColor = True
        grpUYoke.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpUYoke.AppearanceCaption.Options.UseFont = True
        grpUYoke.Controls.Add(ComboBoxEdit1)
        grpUYoke.Controls.Add(ComboBoxEdit2)
        grpUYoke.Controls.Add(ComboBoxEdit5)
        grpUYoke.Controls.Add(GroupControl24)
        grpUYoke.Controls.Add(ComboBoxEdit6)
        grpUYoke.Controls.Add(chkBKickPleat)
        grpUYoke.Controls.Add(ComboBoxEdit4)
        grpUYoke.Controls.Add(cmbSideDartPos)
        grpUYoke.Controls.Add(picBack)
        grpUYoke.Controls.Add(chkFKickPleat)
        grpUYoke.Controls.Add(picFront)
        grpUYoke.Controls.Add(picStylePicFront)
        grpUYoke.Controls.Add(cmbFDartPosition)
        grpUYoke.Controls.Add(picStylePicBack)
        grpUYoke.Controls.Add(cmbFlareDepth)
        grpUYoke.Controls.Add(cmbBDartPosition)
        grpUYoke.Controls.Add(optHemShape6)
        grpUYoke.Controls.Add(optFDarts17)
        grpUYoke.Controls.Add(cmbCfExtension)
        grpUYoke.Controls.Add(optHemShape7)
        grpUYoke.Controls.Add(optBWaistStyle3)
        grpUYoke.Controls.Add(cmbCbExtension)
        grpUYoke.Controls.Add(optHemShape5)
        grpUYoke.Controls.Add(optFWaistStyle3)
        grpUYoke.Controls.Add(optHemShape4)
        grpUYoke.Controls.Add(optBWaistStyle2)
        grpUYoke.Controls.Add(optHemShape3)
        grpUYoke.Controls.Add(chkCbBoxPleat)
        grpUYoke.Controls.Add(optHemShape2)
        grpUYoke.Controls.Add(optBWaistStyle1)
        grpUYoke.Controls.Add(optHemShape1)
        grpUYoke.Controls.Add(optFWaistStyle2)
        grpUYoke.Controls.Add(optFWaistStyle1)
        grpUYoke.Controls.Add(optFDarts18)
        grpUYoke.Controls.Add(chkCfBoxPleat)
        grpUYoke.Controls.Add(optClosure5)
        grpUYoke.Controls.Add(optYokeSeam5)
        grpUYoke.Controls.Add(optFDarts14)
        grpUYoke.Controls.Add(optFDarts16)
        grpUYoke.Controls.Add(optFDarts10)
        grpUYoke.Controls.Add(optClosure15)
        grpUYoke.Controls.Add(optWaistFit3)
        grpUYoke.Controls.Add(optYokeSeam3)
        grpUYoke.Controls.Add(optClosure6)
        grpUYoke.Controls.Add(chkWildCut)
        grpUYoke.Controls.Add(optBClosure4)
        grpUYoke.Controls.Add(optClosure4)
        grpUYoke.Controls.Add(optHemShape8)
        grpUYoke.Controls.Add(chkShoulderPlacket)
        grpUYoke.Controls.Add(optFDarts15)
        grpUYoke.Controls.Add(optBodLength4)
        grpUYoke.Controls.Add(optStyleline4)
        grpUYoke.Controls.Add(optHemShape9)
        grpUYoke.Location = New System.Drawing.Point(29, 19)
        grpUYoke.Name = "grpUYoke"
        grpUYoke.Size = New System.Drawing.Size(537, 426)
        grpUYoke.TabIndex = 134
        grpUYoke.Visible = False
        ComboBoxEdit1.Enabled = False
        ComboBoxEdit1.Location = New System.Drawing.Point(360, 331)
        ComboBoxEdit1.Name = "ComboBoxEdit1"
        ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        ComboBoxEdit1.Properties.AppearanceDropDown.Options.UseFont = True
        ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit1.Properties.DropDownRows = 15
        ComboBoxEdit1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit1.Size = New System.Drawing.Size(63, 22)
        ComboBoxEdit1.TabIndex = 140
        ComboBoxEdit1.Visible = False
        ComboBoxEdit2.Location = New System.Drawing.Point(18, 279)
        ComboBoxEdit2.Name = "ComboBoxEdit2"
        ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        ComboBoxEdit2.Properties.AppearanceDropDown.Options.UseFont = True
        ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit2.Properties.DropDownRows = 15
        ComboBoxEdit2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit2.Size = New System.Drawing.Size(63, 22)
        ComboBoxEdit2.TabIndex = 138
        ComboBoxEdit2.Visible = False
        ComboBoxEdit5.Enabled = False
        ComboBoxEdit5.Location = New System.Drawing.Point(360, 305)
        ComboBoxEdit5.Name = "ComboBoxEdit5"
        ComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        ComboBoxEdit5.Properties.AppearanceDropDown.Options.UseFont = True
        ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit5.Properties.DropDownRows = 15
        ComboBoxEdit5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit5.Size = New System.Drawing.Size(63, 22)
        ComboBoxEdit5.TabIndex = 138
        ComboBoxEdit5.Visible = False
        GroupControl24.Appearance.BackColor = System.Drawing.Color.White
        GroupControl24.Appearance.Options.UseBackColor = True
        GroupControl24.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl24.AppearanceCaption.Options.UseFont = True
        GroupControl24.Controls.Add(XtraScrollableControl50)
        GroupControl24.Location = New System.Drawing.Point(114, 279)
        GroupControl24.Name = "GroupControl24"
        GroupControl24.Size = New System.Drawing.Size(209, 120)
        GroupControl24.TabIndex = 53
        GroupControl24.Text = "Crotch Shape"
        GroupControl24.Visible = False
        XtraScrollableControl50.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl50.Appearance.Options.UseBackColor = True
        XtraScrollableControl50.Controls.Add(seBPantLeftRight)
        XtraScrollableControl50.Controls.Add(seFPantLeftRight)
        XtraScrollableControl50.Controls.Add(LabelControl64)
        XtraScrollableControl50.Controls.Add(btnBPantReset)
        XtraScrollableControl50.Controls.Add(btnFPantReset)
        XtraScrollableControl50.Controls.Add(LabelControl86)
        XtraScrollableControl50.Controls.Add(LabelControl91)
        XtraScrollableControl50.Controls.Add(LabelControl92)
        XtraScrollableControl50.Controls.Add(seBPantUpDown)
        XtraScrollableControl50.Controls.Add(seFPantUpDown)
        XtraScrollableControl50.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl50.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl50.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl50.Name = "XtraScrollableControl50"
        XtraScrollableControl50.Size = New System.Drawing.Size(205, 95)
        XtraScrollableControl50.TabIndex = 0
        seBPantLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBPantLeftRight.Location = New System.Drawing.Point(109, 59)
        seBPantLeftRight.Name = "seBPantLeftRight"
        seBPantLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBPantLeftRight.Properties.Appearance.Options.UseFont = True
        seBPantLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBPantLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBPantLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seBPantLeftRight.Size = New System.Drawing.Size(65, 22)
        seBPantLeftRight.TabIndex = 132
        seFPantLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFPantLeftRight.Location = New System.Drawing.Point(109, 31)
        seFPantLeftRight.Name = "seFPantLeftRight"
        seFPantLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFPantLeftRight.Properties.Appearance.Options.UseFont = True
        seFPantLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFPantLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFPantLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seFPantLeftRight.Size = New System.Drawing.Size(65, 22)
        seFPantLeftRight.TabIndex = 132
        LabelControl64.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl64.Appearance.Options.UseFont = True
        LabelControl64.Location = New System.Drawing.Point(112, 11)
        LabelControl64.Name = "LabelControl64"
        LabelControl64.Size = New System.Drawing.Size(65, 16)
        LabelControl64.TabIndex = 31
        LabelControl64.Text = "Left/Right"
        btnBPantReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnBPantReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnBPantReset.Appearance.Options.UseBackColor = True
        btnBPantReset.Appearance.Options.UseFont = True
        btnBPantReset.AutoSize = True
        btnBPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBPantReset.ImageOptions.Image = CType(resources.GetObject("btnBPantReset.ImageOptions.Image"), System.Drawing.Image)
        btnBPantReset.Location = New System.Drawing.Point(177, 57)
        btnBPantReset.Name = "btnBPantReset"
        btnBPantReset.Size = New System.Drawing.Size(24, 22)
        btnBPantReset.TabIndex = 47
        btnFPantReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnFPantReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFPantReset.Appearance.Options.UseBackColor = True
        btnFPantReset.Appearance.Options.UseFont = True
        btnFPantReset.AutoSize = True
        btnFPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFPantReset.ImageOptions.Image = CType(resources.GetObject("btnFPantReset.ImageOptions.Image"), System.Drawing.Image)
        btnFPantReset.Location = New System.Drawing.Point(177, 29)
        btnFPantReset.Name = "btnFPantReset"
        btnFPantReset.Size = New System.Drawing.Size(24, 22)
        btnFPantReset.TabIndex = 47
        LabelControl86.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl86.Appearance.Options.UseFont = True
        LabelControl86.Location = New System.Drawing.Point(48, 11)
        LabelControl86.Name = "LabelControl86"
        LabelControl86.Size = New System.Drawing.Size(59, 16)
        LabelControl86.TabIndex = 31
        LabelControl86.Text = "Up/Down"
        LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl91.Appearance.Options.UseFont = True
        LabelControl91.Location = New System.Drawing.Point(7, 36)
        LabelControl91.Name = "LabelControl91"
        LabelControl91.Size = New System.Drawing.Size(41, 16)
        LabelControl91.TabIndex = 31
        LabelControl91.Text = "Front:"
        LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl92.Appearance.Options.UseFont = True
        LabelControl92.Location = New System.Drawing.Point(7, 61)
        LabelControl92.Name = "LabelControl92"
        LabelControl92.Size = New System.Drawing.Size(37, 16)
        LabelControl92.TabIndex = 30
        LabelControl92.Text = "Back:"
        seBPantUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBPantUpDown.Location = New System.Drawing.Point(48, 59)
        seBPantUpDown.Name = "seBPantUpDown"
        seBPantUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBPantUpDown.Properties.Appearance.Options.UseFont = True
        seBPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBPantUpDown.Size = New System.Drawing.Size(55, 22)
        seBPantUpDown.TabIndex = 132
        seFPantUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFPantUpDown.Location = New System.Drawing.Point(48, 31)
        seFPantUpDown.Name = "seFPantUpDown"
        seFPantUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFPantUpDown.Properties.Appearance.Options.UseFont = True
        seFPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFPantUpDown.Size = New System.Drawing.Size(55, 22)
        seFPantUpDown.TabIndex = 132
        ComboBoxEdit6.Location = New System.Drawing.Point(360, 279)
        ComboBoxEdit6.Name = "ComboBoxEdit6"
        ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        ComboBoxEdit6.Properties.AppearanceDropDown.Options.UseFont = True
        ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit6.Properties.DropDownRows = 15
        ComboBoxEdit6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit6.Size = New System.Drawing.Size(63, 22)
        ComboBoxEdit6.TabIndex = 135
        ComboBoxEdit6.Visible = False
        chkBKickPleat.Enabled = False
        chkBKickPleat.Location = New System.Drawing.Point(211, 242)
        chkBKickPleat.Name = "chkBKickPleat"
        chkBKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        chkBKickPleat.Properties.Appearance.Options.UseFont = True
        chkBKickPleat.Properties.Caption = "Back Kick Pleat"
        chkBKickPleat.Size = New System.Drawing.Size(94, 19)
        chkBKickPleat.TabIndex = 3
        ComboBoxEdit4.Location = New System.Drawing.Point(18, 305)
        ComboBoxEdit4.Name = "ComboBoxEdit4"
        ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        ComboBoxEdit4.Properties.AppearanceDropDown.Options.UseFont = True
        ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit4.Properties.DropDownRows = 15
        ComboBoxEdit4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit4.Size = New System.Drawing.Size(63, 22)
        ComboBoxEdit4.TabIndex = 137
        ComboBoxEdit4.Visible = False
        cmbSideDartPos.Location = New System.Drawing.Point(74, 223)
        cmbSideDartPos.Name = "cmbSideDartPos"
        cmbSideDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSideDartPos.Properties.Appearance.Options.UseFont = True
        cmbSideDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSideDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSideDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSideDartPos.Size = New System.Drawing.Size(63, 22)
        cmbSideDartPos.TabIndex = 68
        cmbSideDartPos.Visible = False
        picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picBack.Location = New System.Drawing.Point(447, 54)
        picBack.Name = "picBack"
        picBack.Size = New System.Drawing.Size(70, 22)
        picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picBack.TabIndex = 130
        picBack.TabStop = False
        picBack.Visible = False
        chkFKickPleat.Enabled = False
        chkFKickPleat.Location = New System.Drawing.Point(211, 221)
        chkFKickPleat.Name = "chkFKickPleat"
        chkFKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        chkFKickPleat.Properties.Appearance.Options.UseFont = True
        chkFKickPleat.Properties.Caption = "Front Kick Pleat"
        chkFKickPleat.Size = New System.Drawing.Size(94, 19)
        chkFKickPleat.TabIndex = 2
        picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picFront.Location = New System.Drawing.Point(447, 26)
        picFront.Name = "picFront"
        picFront.Size = New System.Drawing.Size(69, 24)
        picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picFront.TabIndex = 129
        picFront.TabStop = False
        picFront.Visible = False
        picStylePicFront.Location = New System.Drawing.Point(447, 88)
        picStylePicFront.Name = "picStylePicFront"
        picStylePicFront.Size = New System.Drawing.Size(62, 24)
        picStylePicFront.TabIndex = 127
        picStylePicFront.TabStop = False
        picStylePicFront.Visible = False
        cmbFDartPosition.Enabled = False
        cmbFDartPosition.Location = New System.Drawing.Point(5, 223)
        cmbFDartPosition.Name = "cmbFDartPosition"
        cmbFDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFDartPosition.Size = New System.Drawing.Size(63, 22)
        cmbFDartPosition.TabIndex = 73
        cmbFDartPosition.Visible = False
        picStylePicBack.Location = New System.Drawing.Point(448, 116)
        picStylePicBack.Name = "picStylePicBack"
        picStylePicBack.Size = New System.Drawing.Size(61, 22)
        picStylePicBack.TabIndex = 128
        picStylePicBack.TabStop = False
        picStylePicBack.Visible = False
        cmbFlareDepth.Location = New System.Drawing.Point(151, 223)
        cmbFlareDepth.Name = "cmbFlareDepth"
        cmbFlareDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFlareDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFlareDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFlareDepth.Size = New System.Drawing.Size(54, 20)
        cmbFlareDepth.TabIndex = 131
        cmbFlareDepth.Visible = False
        cmbBDartPosition.Enabled = False
        cmbBDartPosition.Location = New System.Drawing.Point(8, 251)
        cmbBDartPosition.Name = "cmbBDartPosition"
        cmbBDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBDartPosition.Size = New System.Drawing.Size(63, 22)
        cmbBDartPosition.TabIndex = 71
        cmbBDartPosition.Visible = False
        optHemShape6.Location = New System.Drawing.Point(360, 221)
        optHemShape6.Name = "optHemShape6"
        optHemShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape6.Properties.Appearance.Options.UseFont = True
        optHemShape6.Properties.Caption = "Rounded"
        optHemShape6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape6.Properties.RadioGroupIndex = 1
        optHemShape6.Size = New System.Drawing.Size(90, 19)
        optHemShape6.TabIndex = 9
        optHemShape6.TabStop = False
        optHemShape6.Tag = "6"
        optFDarts17.Location = New System.Drawing.Point(345, 85)
        optFDarts17.Name = "optFDarts17"
        optFDarts17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts17.Properties.Appearance.Options.UseFont = True
        optFDarts17.Properties.Caption = "X Dart"
        optFDarts17.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts17.Properties.RadioGroupIndex = 1
        optFDarts17.Size = New System.Drawing.Size(105, 19)
        optFDarts17.TabIndex = 65
        optFDarts17.TabStop = False
        optFDarts17.Tag = "17"
        optFDarts17.Visible = False
        cmbCfExtension.Location = New System.Drawing.Point(83, 249)
        cmbCfExtension.Name = "cmbCfExtension"
        cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCfExtension.Size = New System.Drawing.Size(54, 20)
        cmbCfExtension.TabIndex = 36
        cmbCfExtension.Visible = False
        optHemShape7.Location = New System.Drawing.Point(360, 204)
        optHemShape7.Name = "optHemShape7"
        optHemShape7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape7.Properties.Appearance.Options.UseFont = True
        optHemShape7.Properties.Caption = "V-Back"
        optHemShape7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape7.Properties.RadioGroupIndex = 1
        optHemShape7.Size = New System.Drawing.Size(90, 19)
        optHemShape7.TabIndex = 8
        optHemShape7.TabStop = False
        optHemShape7.Tag = "7"
        optBWaistStyle3.Enabled = False
        optBWaistStyle3.Location = New System.Drawing.Point(346, 60)
        optBWaistStyle3.Name = "optBWaistStyle3"
        optBWaistStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBWaistStyle3.Properties.Appearance.Options.UseFont = True
        optBWaistStyle3.Properties.Caption = "Pointed Down"
        optBWaistStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistStyle3.Properties.RadioGroupIndex = 1
        optBWaistStyle3.Size = New System.Drawing.Size(95, 19)
        optBWaistStyle3.TabIndex = 1
        optBWaistStyle3.TabStop = False
        optBWaistStyle3.Tag = "3"
        cmbCbExtension.Location = New System.Drawing.Point(151, 251)
        cmbCbExtension.Name = "cmbCbExtension"
        cmbCbExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCbExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCbExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCbExtension.Size = New System.Drawing.Size(54, 20)
        cmbCbExtension.TabIndex = 36
        cmbCbExtension.Visible = False
        optHemShape5.Location = New System.Drawing.Point(360, 185)
        optHemShape5.Name = "optHemShape5"
        optHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape5.Properties.Appearance.Options.UseFont = True
        optHemShape5.Properties.Caption = "V-Side"
        optHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape5.Properties.RadioGroupIndex = 1
        optHemShape5.Size = New System.Drawing.Size(90, 19)
        optHemShape5.TabIndex = 7
        optHemShape5.TabStop = False
        optHemShape5.Tag = "5"
        optFWaistStyle3.Enabled = False
        optFWaistStyle3.Location = New System.Drawing.Point(209, 195)
        optFWaistStyle3.Name = "optFWaistStyle3"
        optFWaistStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFWaistStyle3.Properties.Appearance.Options.UseFont = True
        optFWaistStyle3.Properties.Caption = "Pointed Down"
        optFWaistStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistStyle3.Properties.RadioGroupIndex = 1
        optFWaistStyle3.Size = New System.Drawing.Size(95, 19)
        optFWaistStyle3.TabIndex = 1
        optFWaistStyle3.TabStop = False
        optFWaistStyle3.Tag = "3"
        optHemShape4.Location = New System.Drawing.Point(360, 166)
        optHemShape4.Name = "optHemShape4"
        optHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape4.Properties.Appearance.Options.UseFont = True
        optHemShape4.Properties.Caption = "V-Center"
        optHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape4.Properties.RadioGroupIndex = 1
        optHemShape4.Size = New System.Drawing.Size(90, 19)
        optHemShape4.TabIndex = 6
        optHemShape4.TabStop = False
        optHemShape4.Tag = "4"
    End Sub

End Class
