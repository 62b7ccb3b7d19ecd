Partial Class frmBlouses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Me.LabelControl59.Text = "Cf/Waist Depth:"
        Me.cmbCfWaistDepth.Enabled = False
        Me.cmbCfWaistDepth.Location = New System.Drawing.Point(148, 22)
        Me.cmbCfWaistDepth.Name = "cmbCfWaistDepth"
        Me.cmbCfWaistDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCfWaistDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbCfWaistDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCfWaistDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCfWaistDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfWaistDepth.Properties.DropDownRows = 15
        Me.cmbCfWaistDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfWaistDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfWaistDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCfWaistDepth.TabIndex = 22
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl43.Location = New System.Drawing.Point(18, 6)
        Me.GroupControl43.Name = "GroupControl43"
        Me.GroupControl43.Size = New System.Drawing.Size(212, 110)
        Me.GroupControl43.TabIndex = 144
        Me.GroupControl43.Text = "Allowances"
        Me.XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl42.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl42.Controls.Add(Me.cmbHem)
        Me.XtraScrollableControl42.Controls.Add(Me.cmbFacings)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl65)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl66)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl67)
        Me.XtraScrollableControl42.Controls.Add(Me.cmbSeams)
        Me.XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl42.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl42.Name = "XtraScrollableControl42"
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(208, 85)
        Me.XtraScrollableControl42.TabIndex = 0
        Me.cmbHem.Location = New System.Drawing.Point(136, 56)
        Me.cmbHem.Name = "cmbHem"
        Me.cmbHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHem.Properties.Appearance.Options.UseFont = True
        Me.cmbHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHem.Properties.DropDownRows = 15
        Me.cmbHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHem.Size = New System.Drawing.Size(63, 22)
        Me.cmbHem.TabIndex = 31
        Me.cmbFacings.Location = New System.Drawing.Point(136, 30)
        Me.cmbFacings.Name = "cmbFacings"
        Me.cmbFacings.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFacings.Properties.Appearance.Options.UseFont = True
        Me.cmbFacings.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFacings.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFacings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFacings.Properties.DropDownRows = 15
        Me.cmbFacings.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFacings.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFacings.Size = New System.Drawing.Size(63, 22)
        Me.cmbFacings.TabIndex = 30
        Me.LabelControl65.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl65.Appearance.Options.UseFont = True
        Me.LabelControl65.Location = New System.Drawing.Point(9, 58)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl65.TabIndex = 25
        Me.LabelControl65.Text = "Hems:"
        Me.LabelControl66.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl66.Appearance.Options.UseFont = True
        Me.LabelControl66.Location = New System.Drawing.Point(8, 32)
        Me.LabelControl66.Name = "LabelControl66"
        Me.LabelControl66.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl66.TabIndex = 24
        Me.LabelControl66.Text = "Facings:"
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(8, 7)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(49, 16)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        Me.cmbSeams.Location = New System.Drawing.Point(136, 5)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSeams.Properties.Appearance.Options.UseFont = True
        Me.cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.DropDownRows = 15
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(63, 22)
        Me.cmbSeams.TabIndex = 22
        Me.GroupControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl47.Appearance.Options.UseBackColor = True
        Me.GroupControl47.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl47.AppearanceCaption.Options.UseFont = True
        Me.GroupControl47.Controls.Add(Me.XtraScrollableControl46)
        Me.GroupControl47.Location = New System.Drawing.Point(517, 294)
        Me.GroupControl47.Name = "GroupControl47"
        Me.GroupControl47.Size = New System.Drawing.Size(253, 155)
        Me.GroupControl47.TabIndex = 146
        Me.GroupControl47.Text = "Yoke Settings"
        Me.XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl46.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl46.Controls.Add(Me.cmbBYokeDepth)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl60)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl103)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbYokeGathers)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl92)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbFYokeDepth)
        Me.XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl46.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl46.Name = "XtraScrollableControl46"
        Me.XtraScrollableControl46.Size = New System.Drawing.Size(249, 130)
        Me.XtraScrollableControl46.TabIndex = 0
        Me.cmbBYokeDepth.Enabled = False
        Me.cmbBYokeDepth.Location = New System.Drawing.Point(148, 38)
        Me.cmbBYokeDepth.Name = "cmbBYokeDepth"
        Me.cmbBYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBYokeDepth.Properties.DropDownRows = 15
        Me.cmbBYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBYokeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbBYokeDepth.TabIndex = 30
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl60.Appearance.Options.UseFont = True
        Me.LabelControl60.Location = New System.Drawing.Point(19, 41)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl60.TabIndex = 24
        Me.LabelControl60.Text = "Back Depth:"
        Me.LabelControl103.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl103.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl103.Appearance.Options.UseBackColor = True
        Me.LabelControl103.Appearance.Options.UseFont = True
        Me.LabelControl103.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl103.Location = New System.Drawing.Point(30, 72)
        Me.LabelControl103.Name = "LabelControl103"
        Me.LabelControl103.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl103.TabIndex = 111
        Me.cmbYokeGathers.Enabled = False
        Me.cmbYokeGathers.Location = New System.Drawing.Point(148, 90)
        Me.cmbYokeGathers.Name = "cmbYokeGathers"
        Me.cmbYokeGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYokeGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbYokeGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbYokeGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbYokeGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYokeGathers.Properties.DropDownRows = 15
        Me.cmbYokeGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbYokeGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYokeGathers.Size = New System.Drawing.Size(63, 22)
        Me.cmbYokeGathers.TabIndex = 134
        Me.LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl92.Appearance.Options.UseFont = True
        Me.LabelControl92.Location = New System.Drawing.Point(20, 93)
        Me.LabelControl92.Name = "LabelControl92"
        Me.LabelControl92.Size = New System.Drawing.Size(94, 16)
        Me.LabelControl92.TabIndex = 133
        Me.LabelControl92.Text = "Yoke Gathers:"
        Me.LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl100.Appearance.Options.UseFont = True
        Me.LabelControl100.Location = New System.Drawing.Point(19, 15)
        Me.LabelControl100.Name = "LabelControl100"
        Me.LabelControl100.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl100.TabIndex = 23
        Me.LabelControl100.Text = "Front Depth:"
        Me.cmbFYokeDepth.Enabled = False
        Me.cmbFYokeDepth.Location = New System.Drawing.Point(148, 12)
        Me.cmbFYokeDepth.Name = "cmbFYokeDepth"
        Me.cmbFYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFYokeDepth.Properties.DropDownRows = 15
        Me.cmbFYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFYokeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFYokeDepth.TabIndex = 22
        Me.GroupControl45.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl45.Appearance.Options.UseBackColor = True
        Me.GroupControl45.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl45.AppearanceCaption.Options.UseFont = True
        Me.GroupControl45.Controls.Add(Me.XtraScrollableControl44)
        Me.GroupControl45.Location = New System.Drawing.Point(18, 460)
        Me.GroupControl45.Name = "GroupControl45"
        Me.GroupControl45.Size = New System.Drawing.Size(212, 124)
        Me.GroupControl45.TabIndex = 142
        Me.GroupControl45.Text = "Sideseam Placement"
        Me.XtraScrollableControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl44.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl44.Controls.Add(Me.cmbSideHipPoint)
        Me.XtraScrollableControl44.Controls.Add(Me.cmbSideWaistPoint)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl75)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl76)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl77)
        Me.XtraScrollableControl44.Controls.Add(Me.cmbSideArmPoint)
        Me.XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl44.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl44.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl44.Name = "XtraScrollableControl44"
        Me.XtraScrollableControl44.Size = New System.Drawing.Size(208, 99)
        Me.XtraScrollableControl44.TabIndex = 0
        Me.cmbSideHipPoint.Location = New System.Drawing.Point(136, 61)
        Me.cmbSideHipPoint.Name = "cmbSideHipPoint"
        Me.cmbSideHipPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideHipPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideHipPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideHipPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSideHipPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideHipPoint.Properties.DropDownRows = 15
        Me.cmbSideHipPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideHipPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideHipPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideHipPoint.TabIndex = 31
        Me.cmbSideWaistPoint.Location = New System.Drawing.Point(136, 36)
        Me.cmbSideWaistPoint.Name = "cmbSideWaistPoint"
        Me.cmbSideWaistPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideWaistPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideWaistPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideWaistPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSideWaistPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideWaistPoint.Properties.DropDownRows = 15
        Me.cmbSideWaistPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideWaistPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideWaistPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideWaistPoint.TabIndex = 30
        Me.LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl75.Appearance.Options.UseFont = True
        Me.LabelControl75.Location = New System.Drawing.Point(9, 64)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl75.TabIndex = 25
        Me.LabelControl75.Text = "Side/Hip Point:"
        Me.LabelControl76.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl76.Appearance.Options.UseFont = True
        Me.LabelControl76.Location = New System.Drawing.Point(8, 39)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl76.TabIndex = 24
        Me.LabelControl76.Text = "Side/Waist Point:"
        Me.LabelControl77.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl77.Appearance.Options.UseFont = True
        Me.LabelControl77.Location = New System.Drawing.Point(8, 14)
        Me.LabelControl77.Name = "LabelControl77"
        Me.LabelControl77.Size = New System.Drawing.Size(103, 16)
        Me.LabelControl77.TabIndex = 23
        Me.LabelControl77.Text = "Side/Arm Point:"
        Me.cmbSideArmPoint.Location = New System.Drawing.Point(136, 11)
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideArmPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideArmPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideArmPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideArmPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSideArmPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideArmPoint.Properties.DropDownRows = 15
        Me.cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideArmPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideArmPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideArmPoint.TabIndex = 22
        Me.GroupControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl42.Appearance.Options.UseBackColor = True
        Me.GroupControl42.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl42.AppearanceCaption.Options.UseFont = True
        Me.GroupControl42.Controls.Add(Me.XtraScrollableControl47)
        Me.GroupControl42.Location = New System.Drawing.Point(18, 267)
        Me.GroupControl42.Name = "GroupControl42"
        Me.GroupControl42.Size = New System.Drawing.Size(212, 183)
        Me.GroupControl42.TabIndex = 143
        Me.GroupControl42.Text = "Neckline Settings"
        Me.XtraScrollableControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl47.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl47.Controls.Add(Me.cmbNeckSplit)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl33)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbNeckPoint)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbNeckWidth)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbBNeckDepth)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl35)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl57)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl58)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl125)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbFNeckDepth)
        Me.XtraScrollableControl47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl47.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl47.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl47.Name = "XtraScrollableControl47"
        Me.XtraScrollableControl47.Size = New System.Drawing.Size(208, 158)
        Me.XtraScrollableControl47.TabIndex = 0
        Me.cmbNeckSplit.Location = New System.Drawing.Point(136, 115)
        Me.cmbNeckSplit.Name = "cmbNeckSplit"
        Me.cmbNeckSplit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNeckSplit.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckSplit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckSplit.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckSplit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckSplit.Properties.DropDownRows = 15
        Me.cmbNeckSplit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckSplit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckSplit.Size = New System.Drawing.Size(63, 22)
        Me.cmbNeckSplit.TabIndex = 134
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Location = New System.Drawing.Point(10, 118)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(72, 16)
        Me.LabelControl33.TabIndex = 133
        Me.LabelControl33.Text = "Neck Split:"
        Me.cmbNeckPoint.Location = New System.Drawing.Point(136, 89)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckPoint.Properties.DropDownRows = 15
        Me.cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbNeckPoint.TabIndex = 32
        Me.cmbNeckWidth.Location = New System.Drawing.Point(136, 63)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckWidth.Properties.DropDownRows = 15
        Me.cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbNeckWidth.TabIndex = 31
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(136, 38)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBNeckDepth.Properties.DropDownRows = 15
        Me.cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBNeckDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbBNeckDepth.TabIndex = 30
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Location = New System.Drawing.Point(10, 92)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl35.TabIndex = 26
        Me.LabelControl35.Text = "Neck Point:"
        Me.LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl57.Appearance.Options.UseFont = True
        Me.LabelControl57.Location = New System.Drawing.Point(10, 66)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl57.TabIndex = 25
        Me.LabelControl57.Text = "Neck Width:"
        Me.LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl58.Appearance.Options.UseFont = True
        Me.LabelControl58.Location = New System.Drawing.Point(9, 41)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(118, 16)
        Me.LabelControl58.TabIndex = 24
        Me.LabelControl58.Text = "Back Neck Depth:"
        Me.LabelControl125.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl125.Appearance.Options.UseFont = True
        Me.LabelControl125.Location = New System.Drawing.Point(9, 15)
        Me.LabelControl125.Name = "LabelControl125"
        Me.LabelControl125.Size = New System.Drawing.Size(122, 16)
        Me.LabelControl125.TabIndex = 23
        Me.LabelControl125.Text = "Front Neck Depth:"
        Me.cmbFNeckDepth.EditValue = ""
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(136, 12)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFNeckDepth.Properties.DropDownRows = 15
        Me.cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFNeckDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFNeckDepth.TabIndex = 22
        Me.GroupControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl46.Appearance.Options.UseBackColor = True
        Me.GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl46.AppearanceCaption.Options.UseFont = True
        Me.GroupControl46.Controls.Add(Me.XtraScrollableControl11)
        Me.GroupControl46.Location = New System.Drawing.Point(260, 6)
        Me.GroupControl46.Name = "GroupControl46"
        Me.GroupControl46.Size = New System.Drawing.Size(237, 502)
        Me.GroupControl46.TabIndex = 11
        Me.GroupControl46.Text = "Settings"
        Me.XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl11.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl11.Controls.Add(Me.cmbZipperType)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl84)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbShoulderHeight)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbLength)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl42)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl78)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl104)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl27)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl82)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbButton)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl79)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbShoulderLength)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl81)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbFlare)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl64)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl72)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl86)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl83)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbArmhole)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl80)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbCfExtension)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl61)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbCbExtension)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbFlareDepth)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl63)
        Me.XtraScrollableControl11.Controls.Add(Me.cmbShoulderPoint)
        Me.XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl11.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl11.Name = "XtraScrollableControl11"
        Me.XtraScrollableControl11.Size = New System.Drawing.Size(233, 477)
        Me.XtraScrollableControl11.TabIndex = 131
        Me.cmbZipperType.EditValue = "Centered"
        Me.cmbZipperType.Location = New System.Drawing.Point(18, 424)
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.cmbZipperType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZipperType.Properties.Appearance.Options.UseFont = True
        Me.cmbZipperType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbZipperType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbZipperType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZipperType.Properties.Items.AddRange(New Object() {"Centered", "Lapped", "Invisible", "Separating"})
        Me.cmbZipperType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbZipperType.Size = New System.Drawing.Size(160, 22)
        Me.cmbZipperType.TabIndex = 144
        Me.LabelControl84.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl84.Appearance.Options.UseFont = True
        Me.LabelControl84.Location = New System.Drawing.Point(17, 11)
        Me.LabelControl84.Name = "LabelControl84"
        Me.LabelControl84.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl84.TabIndex = 23
        Me.LabelControl84.Text = "Blouse Length:"
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(147, 185)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.DropDownRows = 15
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(70, 22)
        Me.cmbShoulderHeight.TabIndex = 32
        Me.cmbLength.Location = New System.Drawing.Point(147, 8)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLength.Properties.Appearance.Options.UseFont = True
        Me.cmbLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLength.Properties.DropDownRows = 15
        Me.cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLength.Size = New System.Drawing.Size(70, 22)
        Me.cmbLength.TabIndex = 22
        Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl42.Appearance.Options.UseFont = True
        Me.LabelControl42.Location = New System.Drawing.Point(16, 309)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl42.TabIndex = 24
        Me.LabelControl42.Text = "Cb Extension:"
        Me.LabelControl78.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl78.Appearance.Options.UseFont = True
        Me.LabelControl78.Location = New System.Drawing.Point(17, 283)
        Me.LabelControl78.Name = "LabelControl78"
        Me.LabelControl78.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl78.TabIndex = 29
        Me.LabelControl78.Text = "Cf Extension:"
        Me.LabelControl71.Appearance.BackColor = System.Drawing.Color.Gainsboro
    End Sub

End Class
