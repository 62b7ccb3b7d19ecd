Partial Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDresses))
        Me.LabelControl37.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl37.TabIndex = 31
        Me.LabelControl37.Text = "Left/Right"
        Me.btnBNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBNeckReset.Appearance.Options.UseBackColor = True
        Me.btnBNeckReset.Appearance.Options.UseFont = True
        Me.btnBNeckReset.AutoSize = True
        Me.btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBNeckReset.Location = New System.Drawing.Point(214, 64)
        Me.btnBNeckReset.Name = "btnBNeckReset"
        Me.btnBNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBNeckReset.TabIndex = 47
        Me.btnFNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFNeckReset.Appearance.Options.UseBackColor = True
        Me.btnFNeckReset.Appearance.Options.UseFont = True
        Me.btnFNeckReset.AutoSize = True
        Me.btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFNeckReset.Location = New System.Drawing.Point(214, 36)
        Me.btnFNeckReset.Name = "btnFNeckReset"
        Me.btnFNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFNeckReset.TabIndex = 47
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl44.Appearance.Options.UseFont = True
        Me.LabelControl44.Location = New System.Drawing.Point(63, 8)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl44.TabIndex = 31
        Me.LabelControl44.Text = "Up/Down"
        Me.LabelControl123.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl123.Appearance.Options.UseFont = True
        Me.LabelControl123.Location = New System.Drawing.Point(13, 40)
        Me.LabelControl123.Name = "LabelControl123"
        Me.LabelControl123.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl123.TabIndex = 31
        Me.LabelControl123.Text = "Front:"
        Me.LabelControl124.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl124.Appearance.Options.UseFont = True
        Me.LabelControl124.Location = New System.Drawing.Point(13, 65)
        Me.LabelControl124.Name = "LabelControl124"
        Me.LabelControl124.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl124.TabIndex = 30
        Me.LabelControl124.Text = "Back:"
        Me.seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckUpDown.Location = New System.Drawing.Point(68, 64)
        Me.seBNeckUpDown.Name = "seBNeckUpDown"
        Me.seBNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seBNeckUpDown.TabIndex = 132
        Me.seFNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckUpDown.Location = New System.Drawing.Point(68, 36)
        Me.seFNeckUpDown.MenuManager = Me.barTools
        Me.seFNeckUpDown.Name = "seFNeckUpDown"
        Me.seFNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seFNeckUpDown.TabIndex = 132
        Me.GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl44.Appearance.Options.UseBackColor = True
        Me.GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl44.AppearanceCaption.Options.UseFont = True
        Me.GroupControl44.Controls.Add(Me.XtraScrollableControl43)
        Me.GroupControl44.Location = New System.Drawing.Point(15, 140)
        Me.GroupControl44.Name = "GroupControl44"
        Me.GroupControl44.Size = New System.Drawing.Size(236, 122)
        Me.GroupControl44.TabIndex = 134
        Me.GroupControl44.Text = "Ease Settings"
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.cmbHipEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl69)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl75)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbChestEase)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbWaistEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl70)
        Me.XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl43.Name = "XtraScrollableControl43"
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(232, 97)
        Me.XtraScrollableControl43.TabIndex = 0
        Me.cmbHipEase.Location = New System.Drawing.Point(151, 60)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipEase.Properties.Appearance.Options.UseFont = True
        Me.cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipEase.Properties.DropDownRows = 15
        Me.cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipEase.Size = New System.Drawing.Size(68, 22)
        Me.cmbHipEase.TabIndex = 31
        Me.LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl69.Appearance.Options.UseFont = True
        Me.LabelControl69.Location = New System.Drawing.Point(15, 63)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(62, 16)
        Me.LabelControl69.TabIndex = 25
        Me.LabelControl69.Text = "Hip Ease:"
        Me.LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl75.Appearance.Options.UseFont = True
        Me.LabelControl75.Location = New System.Drawing.Point(14, 8)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl75.TabIndex = 23
        Me.LabelControl75.Text = "Chest Ease:"
        Me.cmbChestEase.Location = New System.Drawing.Point(151, 5)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChestEase.Properties.Appearance.Options.UseFont = True
        Me.cmbChestEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbChestEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChestEase.Properties.DropDownRows = 15
        Me.cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbChestEase.Size = New System.Drawing.Size(68, 22)
        Me.cmbChestEase.TabIndex = 22
        Me.cmbWaistEase.Enabled = False
        Me.cmbWaistEase.Location = New System.Drawing.Point(151, 32)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWaistEase.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistEase.Properties.DropDownRows = 15
        Me.cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistEase.Size = New System.Drawing.Size(68, 22)
        Me.cmbWaistEase.TabIndex = 30
        Me.LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl70.Appearance.Options.UseFont = True
        Me.LabelControl70.Location = New System.Drawing.Point(12, 35)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl70.TabIndex = 24
        Me.LabelControl70.Text = "Waist Ease:"
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl44)
        Me.GroupControl43.Location = New System.Drawing.Point(15, 14)
        Me.GroupControl43.Name = "GroupControl43"
        Me.GroupControl43.Size = New System.Drawing.Size(236, 116)
        Me.GroupControl43.TabIndex = 133
        Me.GroupControl43.Text = "Allowances"
        Me.XtraScrollableControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl44.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl44.Controls.Add(Me.cmbHem)
        Me.XtraScrollableControl44.Controls.Add(Me.cmbFacings)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl76)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl77)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl90)
        Me.XtraScrollableControl44.Controls.Add(Me.cmbSeams)
        Me.XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl44.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl44.Name = "XtraScrollableControl44"
        Me.XtraScrollableControl44.Size = New System.Drawing.Size(232, 91)
        Me.XtraScrollableControl44.TabIndex = 0
        Me.cmbHem.Location = New System.Drawing.Point(151, 55)
        Me.cmbHem.Name = "cmbHem"
        Me.cmbHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHem.Properties.Appearance.Options.UseFont = True
        Me.cmbHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHem.Properties.DropDownRows = 15
        Me.cmbHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHem.Size = New System.Drawing.Size(68, 22)
        Me.cmbHem.TabIndex = 31
        Me.cmbFacings.Location = New System.Drawing.Point(151, 30)
        Me.cmbFacings.Name = "cmbFacings"
        Me.cmbFacings.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFacings.Properties.Appearance.Options.UseFont = True
        Me.cmbFacings.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFacings.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFacings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFacings.Properties.DropDownRows = 15
        Me.cmbFacings.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFacings.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFacings.Size = New System.Drawing.Size(68, 22)
        Me.cmbFacings.TabIndex = 30
        Me.LabelControl76.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl76.Appearance.Options.UseFont = True
        Me.LabelControl76.Location = New System.Drawing.Point(15, 62)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl76.TabIndex = 25
        Me.LabelControl76.Text = "Hems:"
        Me.LabelControl77.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl77.Appearance.Options.UseFont = True
        Me.LabelControl77.Location = New System.Drawing.Point(14, 37)
        Me.LabelControl77.Name = "LabelControl77"
        Me.LabelControl77.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl77.TabIndex = 24
        Me.LabelControl77.Text = "Facings:"
        Me.LabelControl90.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl90.Appearance.Options.UseFont = True
        Me.LabelControl90.Location = New System.Drawing.Point(14, 11)
        Me.LabelControl90.Name = "LabelControl90"
        Me.LabelControl90.Size = New System.Drawing.Size(49, 16)
        Me.LabelControl90.TabIndex = 23
        Me.LabelControl90.Text = "Seams:"
        Me.cmbSeams.Location = New System.Drawing.Point(151, 4)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSeams.Properties.Appearance.Options.UseFont = True
        Me.cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.DropDownRows = 15
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(68, 22)
        Me.cmbSeams.TabIndex = 22
        Me.GroupControl45.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl45.Appearance.Options.UseBackColor = True
        Me.GroupControl45.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl45.AppearanceCaption.Options.UseFont = True
        Me.GroupControl45.Controls.Add(Me.XtraScrollableControl47)
        Me.GroupControl45.Location = New System.Drawing.Point(15, 472)
        Me.GroupControl45.Name = "GroupControl45"
        Me.GroupControl45.Size = New System.Drawing.Size(236, 138)
        Me.GroupControl45.TabIndex = 131
        Me.GroupControl45.Text = "Sideseam Placement"
        Me.XtraScrollableControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl47.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl47.Controls.Add(Me.cmbSideHipPoint)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbSideWaistPoint)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl104)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl106)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl113)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbSideArmPoint)
        Me.XtraScrollableControl47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl47.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl47.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl47.Name = "XtraScrollableControl47"
        Me.XtraScrollableControl47.Size = New System.Drawing.Size(232, 113)
        Me.XtraScrollableControl47.TabIndex = 0
        Me.cmbSideHipPoint.Location = New System.Drawing.Point(151, 69)
        Me.cmbSideHipPoint.Name = "cmbSideHipPoint"
        Me.cmbSideHipPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideHipPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideHipPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideHipPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSideHipPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideHipPoint.Properties.DropDownRows = 15
        Me.cmbSideHipPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideHipPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideHipPoint.Size = New System.Drawing.Size(68, 22)
        Me.cmbSideHipPoint.TabIndex = 31
        Me.cmbSideWaistPoint.Location = New System.Drawing.Point(151, 40)
        Me.cmbSideWaistPoint.Name = "cmbSideWaistPoint"
        Me.cmbSideWaistPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideWaistPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideWaistPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideWaistPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSideWaistPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideWaistPoint.Properties.DropDownRows = 15
        Me.cmbSideWaistPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideWaistPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideWaistPoint.Size = New System.Drawing.Size(68, 22)
        Me.cmbSideWaistPoint.TabIndex = 30
        Me.LabelControl104.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl104.Appearance.Options.UseFont = True
        Me.LabelControl104.Location = New System.Drawing.Point(13, 72)
        Me.LabelControl104.Name = "LabelControl104"
        Me.LabelControl104.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl104.TabIndex = 25
        Me.LabelControl104.Text = "Side/Hip Point:"
        Me.LabelControl106.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl106.Appearance.Options.UseFont = True
        Me.LabelControl106.Location = New System.Drawing.Point(12, 43)
        Me.LabelControl106.Name = "LabelControl106"
        Me.LabelControl106.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl106.TabIndex = 24
        Me.LabelControl106.Text = "Side/Waist Point:"
        Me.LabelControl113.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl113.Appearance.Options.UseFont = True
        Me.LabelControl113.Location = New System.Drawing.Point(12, 13)
        Me.LabelControl113.Name = "LabelControl113"
        Me.LabelControl113.Size = New System.Drawing.Size(103, 16)
        Me.LabelControl113.TabIndex = 23
        Me.LabelControl113.Text = "Side/Arm Point:"
        Me.cmbSideArmPoint.Location = New System.Drawing.Point(151, 10)
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideArmPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideArmPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideArmPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideArmPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSideArmPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideArmPoint.Properties.DropDownRows = 15
        Me.cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideArmPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideArmPoint.Size = New System.Drawing.Size(68, 22)
        Me.cmbSideArmPoint.TabIndex = 22
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.XtraScrollableControl54)
        Me.GroupControl8.Location = New System.Drawing.Point(534, 301)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(253, 188)
        Me.GroupControl8.TabIndex = 39
        Me.GroupControl8.Text = "Skirt Settings"
        Me.XtraScrollableControl54.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl54.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl42)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbFlare)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl74)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl79)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl94)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbLYokeDepth)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbSkirtGathers)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl54.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl54.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl54.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl54.Name = "XtraScrollableControl54"
        Me.XtraScrollableControl54.Size = New System.Drawing.Size(249, 163)
        Me.XtraScrollableControl54.TabIndex = 0
        Me.LabelControl42.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl42.Appearance.Options.UseBackColor = True
        Me.LabelControl42.Appearance.Options.UseFont = True
        Me.LabelControl42.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl42.Location = New System.Drawing.Point(46, 108)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(134, 2)
        Me.LabelControl42.TabIndex = 108
        Me.cmbFlare.Enabled = False
        Me.cmbFlare.Location = New System.Drawing.Point(159, 40)
        Me.cmbFlare.Name = "cmbFlare"
        Me.cmbFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFlare.Properties.Appearance.Options.UseFont = True
        Me.cmbFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFlare.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFlare.Properties.DropDownRows = 15
        Me.cmbFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFlare.Size = New System.Drawing.Size(68, 22)
        Me.cmbFlare.TabIndex = 95
        Me.LabelControl74.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl74.Appearance.Options.UseFont = True
        Me.LabelControl74.Location = New System.Drawing.Point(20, 43)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(38, 16)
        Me.LabelControl74.TabIndex = 94
        Me.LabelControl74.Text = "Flare:"
        Me.cmbHipDepth.Location = New System.Drawing.Point(159, 70)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbHipDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipDepth.Properties.DropDownRows = 15
        Me.cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipDepth.Size = New System.Drawing.Size(68, 22)
        Me.cmbHipDepth.TabIndex = 107
        Me.LabelControl79.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl79.Appearance.Options.UseFont = True
        Me.LabelControl79.Location = New System.Drawing.Point(20, 72)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl79.TabIndex = 106
        Me.LabelControl79.Text = "Hip Depth:"
        Me.LabelControl94.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl94.Appearance.Options.UseFont = True
        Me.LabelControl94.Location = New System.Drawing.Point(18, 124)
        Me.LabelControl94.Name = "LabelControl94"
        Me.LabelControl94.Size = New System.Drawing.Size(117, 16)
        Me.LabelControl94.TabIndex = 105
        Me.LabelControl94.Text = "Skirt Yoke Depth:"
        Me.cmbLYokeDepth.Enabled = False
        Me.cmbLYokeDepth.Location = New System.Drawing.Point(159, 122)
        Me.cmbLYokeDepth.Name = "cmbLYokeDepth"
        Me.cmbLYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbLYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLYokeDepth.Properties.DropDownRows = 15
        Me.cmbLYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLYokeDepth.Size = New System.Drawing.Size(68, 22)
        Me.cmbLYokeDepth.TabIndex = 104
        Me.cmbSkirtGathers.Enabled = False
        Me.cmbSkirtGathers.Location = New System.Drawing.Point(159, 10)
        Me.cmbSkirtGathers.Name = "cmbSkirtGathers"
        Me.cmbSkirtGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkirtGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbSkirtGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkirtGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtGathers.Properties.DropDownRows = 15
        Me.cmbSkirtGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSkirtGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSkirtGathers.Size = New System.Drawing.Size(68, 22)
        Me.cmbSkirtGathers.TabIndex = 101
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(19, 13)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl71.TabIndex = 100
        Me.LabelControl71.Text = "Skirt Gathers:"
        Me.GroupControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl38.Appearance.Options.UseBackColor = True
        Me.GroupControl38.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl38.AppearanceCaption.Options.UseFont = True
        Me.GroupControl38.Controls.Add(Me.XtraScrollableControl37)
        Me.GroupControl38.Location = New System.Drawing.Point(271, 499)
        Me.GroupControl38.Name = "GroupControl38"
        Me.GroupControl38.Size = New System.Drawing.Size(244, 155)
        Me.GroupControl38.TabIndex = 51
        Me.GroupControl38.Text = "Hemline Settings"
        Me.XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl37.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl52)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbTrainLength)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRuffleGathers)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl111)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl112)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl127)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRuffleWidth)
        Me.XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl37.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl37.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl37.Name = "XtraScrollableControl37"
        Me.XtraScrollableControl37.Size = New System.Drawing.Size(240, 130)
        Me.XtraScrollableControl37.TabIndex = 0
        Me.LabelControl52.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl52.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl52.Appearance.Options.UseBackColor = True
        Me.LabelControl52.Appearance.Options.UseFont = True
        Me.LabelControl52.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl52.Location = New System.Drawing.Point(32, 74)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl52.TabIndex = 39
        Me.cmbTrainLength.Enabled = False
        Me.cmbTrainLength.Location = New System.Drawing.Point(164, 90)
        Me.cmbTrainLength.Name = "cmbTrainLength"
        Me.cmbTrainLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTrainLength.Properties.Appearance.Options.UseFont = True
        Me.cmbTrainLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbTrainLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbTrainLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTrainLength.Properties.DropDownRows = 15
        Me.cmbTrainLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbTrainLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTrainLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbTrainLength.TabIndex = 49
        Me.cmbRuffleGathers.Enabled = False
        Me.cmbRuffleGathers.Location = New System.Drawing.Point(164, 41)
        Me.cmbRuffleGathers.Name = "cmbRuffleGathers"
        Me.cmbRuffleGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuffleGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbRuffleGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbRuffleGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbRuffleGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleGathers.Properties.DropDownRows = 15
        Me.cmbRuffleGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleGathers.Size = New System.Drawing.Size(63, 22)
        Me.cmbRuffleGathers.TabIndex = 30
        Me.LabelControl111.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl111.Appearance.Options.UseFont = True
        Me.LabelControl111.Location = New System.Drawing.Point(13, 93)
        Me.LabelControl111.Name = "LabelControl111"
        Me.LabelControl111.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl111.TabIndex = 48
        Me.LabelControl111.Text = "Train Length:"
        Me.LabelControl112.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl112.Appearance.Options.UseFont = True
        Me.LabelControl112.Location = New System.Drawing.Point(15, 44)
        Me.LabelControl112.Name = "LabelControl112"
        Me.LabelControl112.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl112.TabIndex = 24
        Me.LabelControl112.Text = "Hemline Gathers:"
        Me.LabelControl127.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl127.Appearance.Options.UseFont = True
        Me.LabelControl127.Location = New System.Drawing.Point(15, 14)
        Me.LabelControl127.Name = "LabelControl127"
        Me.LabelControl127.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl127.TabIndex = 23
        Me.LabelControl127.Text = "Hemline Width:"
        Me.cmbRuffleWidth.Enabled = False
        Me.cmbRuffleWidth.Location = New System.Drawing.Point(164, 11)
        Me.cmbRuffleWidth.Name = "cmbRuffleWidth"
        Me.cmbRuffleWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuffleWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbRuffleWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    End Sub

End Class
