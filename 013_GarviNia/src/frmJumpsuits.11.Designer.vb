Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        CType(Me.cmbFYokeDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFYokeDepth.Properties.DropDownRows = 15
        Me.cmbFYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbFYokeDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFYokeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFYokeDepth.TabIndex = 22
        Me.GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl44.Appearance.Options.UseBackColor = True
        Me.GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl44.AppearanceCaption.Options.UseFont = True
        Me.GroupControl44.Controls.Add(Me.XtraScrollableControl43)
        Me.GroupControl44.Location = New System.Drawing.Point(16, 140)
        Me.GroupControl44.Name = "GroupControl44"
        Me.GroupControl44.Size = New System.Drawing.Size(220, 144)
        Me.GroupControl44.TabIndex = 135
        Me.GroupControl44.Text = "Ease Settings"
        '
        'XtraScrollableControl43
        '
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl134)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbCrotchEase)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbHipEase)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbWaistEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl70)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl68)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl69)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbChestEase)
        Me.XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl43.Name = "XtraScrollableControl43"
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(216, 119)
        Me.XtraScrollableControl43.TabIndex = 0
        '
        'LabelControl134
        '
        Me.LabelControl134.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl134.Appearance.Options.UseFont = True
        Me.LabelControl134.Location = New System.Drawing.Point(8, 87)
        Me.LabelControl134.Name = "LabelControl134"
        Me.LabelControl134.Size = New System.Drawing.Size(86, 16)
        Me.LabelControl134.TabIndex = 33
        Me.LabelControl134.Text = "Crotch Ease:"
        '
        'cmbCrotchEase
        '
        Me.cmbCrotchEase.Location = New System.Drawing.Point(138, 80)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCrotchEase.Properties.Appearance.Options.UseFont = True
        Me.cmbCrotchEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCrotchEase.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbCrotchEase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchEase.Properties.DropDownRows = 15
        Me.cmbCrotchEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbCrotchEase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbCrotchEase.TabIndex = 32
        '
        'cmbHipEase
        '
        Me.cmbHipEase.Location = New System.Drawing.Point(138, 54)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipEase.Properties.Appearance.Options.UseFont = True
        Me.cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbHipEase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipEase.Properties.DropDownRows = 15
        Me.cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbHipEase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbHipEase.TabIndex = 31
        '
        'cmbWaistEase
        '
        Me.cmbWaistEase.Location = New System.Drawing.Point(138, 30)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWaistEase.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbWaistEase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistEase.Properties.DropDownRows = 15
        Me.cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbWaistEase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbWaistEase.TabIndex = 30
        '
        'LabelControl70
        '
        Me.LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl70.Appearance.Options.UseFont = True
        Me.LabelControl70.Location = New System.Drawing.Point(9, 8)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl70.TabIndex = 23
        Me.LabelControl70.Text = "Chest Ease:"
        '
        'LabelControl68
        '
        Me.LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl68.Appearance.Options.UseFont = True
        Me.LabelControl68.Location = New System.Drawing.Point(9, 61)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(62, 16)
        Me.LabelControl68.TabIndex = 25
        Me.LabelControl68.Text = "Hip Ease:"
        '
        'LabelControl69
        '
        Me.LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl69.Appearance.Options.UseFont = True
        Me.LabelControl69.Location = New System.Drawing.Point(9, 37)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl69.TabIndex = 24
        Me.LabelControl69.Text = "Waist Ease:"
        '
        'cmbChestEase
        '
        Me.cmbChestEase.Location = New System.Drawing.Point(138, 5)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChestEase.Properties.Appearance.Options.UseFont = True
        Me.cmbChestEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbChestEase.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbChestEase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChestEase.Properties.DropDownRows = 15
        Me.cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbChestEase.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbChestEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbChestEase.TabIndex = 22
        '
        'GroupControl43
        '
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl43.Location = New System.Drawing.Point(16, 6)
        Me.GroupControl43.Name = "GroupControl43"
        Me.GroupControl43.Size = New System.Drawing.Size(220, 122)
        Me.GroupControl43.TabIndex = 134
        Me.GroupControl43.Text = "Allowances"
        '
        'XtraScrollableControl42
        '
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
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(216, 97)
        Me.XtraScrollableControl42.TabIndex = 0
        '
        'cmbHem
        '
        Me.cmbHem.Location = New System.Drawing.Point(138, 59)
        Me.cmbHem.Name = "cmbHem"
        Me.cmbHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHem.Properties.Appearance.Options.UseFont = True
        Me.cmbHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHem.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbHem.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHem.Properties.DropDownRows = 15
        Me.cmbHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbHem.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHem.Size = New System.Drawing.Size(63, 22)
        Me.cmbHem.TabIndex = 31
        '
        'cmbFacings
        '
        Me.cmbFacings.Location = New System.Drawing.Point(138, 32)
        Me.cmbFacings.Name = "cmbFacings"
        Me.cmbFacings.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFacings.Properties.Appearance.Options.UseFont = True
        Me.cmbFacings.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFacings.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbFacings.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFacings.Properties.DropDownRows = 15
        Me.cmbFacings.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbFacings.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFacings.Size = New System.Drawing.Size(63, 22)
        Me.cmbFacings.TabIndex = 30
        '
        'LabelControl65
        '
        Me.LabelControl65.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl65.Appearance.Options.UseFont = True
        Me.LabelControl65.Location = New System.Drawing.Point(9, 62)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl65.TabIndex = 25
        Me.LabelControl65.Text = "Hems:"
        '
        'LabelControl66
        '
        Me.LabelControl66.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl66.Appearance.Options.UseFont = True
        Me.LabelControl66.Location = New System.Drawing.Point(8, 35)
        Me.LabelControl66.Name = "LabelControl66"
        Me.LabelControl66.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl66.TabIndex = 24
        Me.LabelControl66.Text = "Facings:"
        '
        'LabelControl67
        '
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(8, 10)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(49, 16)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        '
        'cmbSeams
        '
        Me.cmbSeams.Location = New System.Drawing.Point(138, 7)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSeams.Properties.Appearance.Options.UseFont = True
        Me.cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbSeams.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.DropDownRows = 15
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSeams.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(63, 22)
        Me.cmbSeams.TabIndex = 22
        '
        'GroupControl45
        '
        Me.GroupControl45.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl45.Appearance.Options.UseBackColor = True
        Me.GroupControl45.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl45.AppearanceCaption.Options.UseFont = True
        Me.GroupControl45.Controls.Add(Me.XtraScrollableControl44)
        Me.GroupControl45.Location = New System.Drawing.Point(16, 479)
        Me.GroupControl45.Name = "GroupControl45"
        Me.GroupControl45.Size = New System.Drawing.Size(220, 124)
        Me.GroupControl45.TabIndex = 131
        Me.GroupControl45.Text = "Sideseam Placement"
        '
        'XtraScrollableControl44
        '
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
        Me.XtraScrollableControl44.Size = New System.Drawing.Size(216, 99)
        Me.XtraScrollableControl44.TabIndex = 0
        '
        'cmbSideHipPoint
        '
        Me.cmbSideHipPoint.Location = New System.Drawing.Point(138, 65)
        Me.cmbSideHipPoint.Name = "cmbSideHipPoint"
        Me.cmbSideHipPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideHipPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideHipPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideHipPoint.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbSideHipPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideHipPoint.Properties.DropDownRows = 15
        Me.cmbSideHipPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSideHipPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideHipPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideHipPoint.TabIndex = 31
        '
        'cmbSideWaistPoint
        '
        Me.cmbSideWaistPoint.Location = New System.Drawing.Point(138, 36)
        Me.cmbSideWaistPoint.Name = "cmbSideWaistPoint"
        Me.cmbSideWaistPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideWaistPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideWaistPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideWaistPoint.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbSideWaistPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideWaistPoint.Properties.DropDownRows = 15
        Me.cmbSideWaistPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSideWaistPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideWaistPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideWaistPoint.TabIndex = 30
        '
        'LabelControl75
        '
        Me.LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl75.Appearance.Options.UseFont = True
        Me.LabelControl75.Location = New System.Drawing.Point(9, 68)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl75.TabIndex = 25
        Me.LabelControl75.Text = "Side/Hip Point:"
        '
        'LabelControl76
        '
        Me.LabelControl76.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl76.Appearance.Options.UseFont = True
        Me.LabelControl76.Location = New System.Drawing.Point(8, 39)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl76.TabIndex = 24
        Me.LabelControl76.Text = "Side/Waist Point:"
        '
        'LabelControl77
        '
        Me.LabelControl77.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl77.Appearance.Options.UseFont = True
        Me.LabelControl77.Location = New System.Drawing.Point(8, 9)
        Me.LabelControl77.Name = "LabelControl77"
        Me.LabelControl77.Size = New System.Drawing.Size(103, 16)
        Me.LabelControl77.TabIndex = 23
        Me.LabelControl77.Text = "Side/Arm Point:"
        '
        'cmbSideArmPoint
        '
        Me.cmbSideArmPoint.Location = New System.Drawing.Point(138, 6)
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideArmPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideArmPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbSideArmPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSideArmPoint.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbSideArmPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideArmPoint.Properties.DropDownRows = 15
        Me.cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSideArmPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideArmPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideArmPoint.TabIndex = 22
        '
        'GroupControl46
        '
        Me.GroupControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl46.Appearance.Options.UseBackColor = True
        Me.GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl46.AppearanceCaption.Options.UseFont = True
        Me.GroupControl46.Controls.Add(Me.XtraScrollableControl45)
        Me.GroupControl46.Location = New System.Drawing.Point(253, 7)
        Me.GroupControl46.Name = "GroupControl46"
        Me.GroupControl46.Size = New System.Drawing.Size(230, 376)
        Me.GroupControl46.TabIndex = 132
        Me.GroupControl46.Text = "Settings"
        '
        'XtraScrollableControl45
        '
        Me.XtraScrollableControl45.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl45.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl45.Controls.Add(Me.cmbZipperType)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbBlousing)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl133)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl60)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderPoint)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl61)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl104)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbRaiseWaist)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderLength)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderHeight)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbButton)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbArmhole)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl135)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl85)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl87)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl89)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl107)
        Me.XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl45.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl45.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl45.Name = "XtraScrollableControl45"
        Me.XtraScrollableControl45.Size = New System.Drawing.Size(226, 351)
        Me.XtraScrollableControl45.TabIndex = 0
        '
        'cmbZipperType
        '
        Me.cmbZipperType.EditValue = "Centered"
        Me.cmbZipperType.Location = New System.Drawing.Point(18, 307)
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.cmbZipperType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZipperType.Properties.Appearance.Options.UseFont = True
        Me.cmbZipperType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbZipperType.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbZipperType.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZipperType.Properties.Items.AddRange(New Object() {"Centered", "Lapped", "Invisible", "Separating"})
        CType(Me.cmbZipperType.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbZipperType.Size = New System.Drawing.Size(160, 22)
        Me.cmbZipperType.TabIndex = 144
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(17, 277)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl1.TabIndex = 143
        Me.LabelControl1.Text = "Zipper Type:"
        '
        'cmbBlousing
        '
        Me.cmbBlousing.Location = New System.Drawing.Point(144, 41)
        Me.cmbBlousing.Name = "cmbBlousing"
        Me.cmbBlousing.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBlousing.Properties.Appearance.Options.UseFont = True
        Me.cmbBlousing.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBlousing.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbBlousing.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBlousing.Properties.DropDownRows = 15
        Me.cmbBlousing.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbBlousing.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBlousing.Size = New System.Drawing.Size(63, 22)
        Me.cmbBlousing.TabIndex = 142
        '
        'LabelControl133
        '
        Me.LabelControl133.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl133.Appearance.Options.UseFont = True
        Me.LabelControl133.Location = New System.Drawing.Point(20, 42)
        Me.LabelControl133.Name = "LabelControl133"
        Me.LabelControl133.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl133.TabIndex = 141
        Me.LabelControl133.Text = "Blousing:"
        '
        'LabelControl60
        '
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl60.Appearance.Options.UseFont = True
        Me.LabelControl60.Location = New System.Drawing.Point(20, 178)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl60.TabIndex = 140
        Me.LabelControl60.Text = "Shoulder Point:"
        '
        'cmbShoulderPoint
        '
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(145, 175)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderPoint.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderPoint.Properties.DropDownRows = 15
        Me.cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbShoulderPoint.TabIndex = 139
        '
        'LabelControl61
        '
        Me.LabelControl61.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl61.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl61.Appearance.Options.UseBackColor = True
        Me.LabelControl61.Appearance.Options.UseFont = True
        Me.LabelControl61.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl61.Location = New System.Drawing.Point(29, 215)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl61.TabIndex = 111
        '
        'LabelControl104
        '
        Me.LabelControl104.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl104.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl104.Appearance.Options.UseBackColor = True
        Me.LabelControl104.Appearance.Options.UseFont = True
        Me.LabelControl104.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl104.Location = New System.Drawing.Point(29, 109)
        Me.LabelControl104.Name = "LabelControl104"
        Me.LabelControl104.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl104.TabIndex = 110
        '
        'cmbRaiseWaist
        '
        Me.cmbRaiseWaist.Location = New System.Drawing.Point(144, 68)
        Me.cmbRaiseWaist.Name = "cmbRaiseWaist"
        Me.cmbRaiseWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRaiseWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbRaiseWaist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbRaiseWaist.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbRaiseWaist.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRaiseWaist.Properties.DropDownRows = 15
        Me.cmbRaiseWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbRaiseWaist.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRaiseWaist.Size = New System.Drawing.Size(63, 22)
        Me.cmbRaiseWaist.TabIndex = 34
        '
        'cmbShoulderLength
        '
        Me.cmbShoulderLength.Location = New System.Drawing.Point(144, 149)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderLength.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderLength.Properties.DropDownRows = 15
        Me.cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbShoulderLength.TabIndex = 33
        '
        'cmbShoulderHeight
        '
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(144, 123)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbShoulderHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.DropDownRows = 15
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbShoulderHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbShoulderHeight.TabIndex = 32
        '
        'cmbButton
        '
        Me.cmbButton.Location = New System.Drawing.Point(145, 239)
        Me.cmbButton.Name = "cmbButton"
        Me.cmbButton.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbButton.Properties.Appearance.Options.UseFont = True
        Me.cmbButton.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbButton.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbButton.Properties.DropDownRows = 15
        Me.cmbButton.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbButton.Size = New System.Drawing.Size(63, 22)
        Me.cmbButton.TabIndex = 31
        '
        'cmbArmhole
        '
        Me.cmbArmhole.Location = New System.Drawing.Point(144, 15)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbArmhole.Properties.Appearance.Options.UseFont = True
        Me.cmbArmhole.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbArmhole.Properties.AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbArmhole.Properties.DropDownRows = 15
        Me.cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbArmhole.Size = New System.Drawing.Size(63, 22)
        Me.cmbArmhole.TabIndex = 31
        '
        'LabelControl135
        '
        Me.LabelControl135.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl135.Appearance.Options.UseFont = True
        Me.LabelControl135.Location = New System.Drawing.Point(18, 69)
        Me.LabelControl135.Name = "LabelControl135"
        Me.LabelControl135.Size = New System.Drawing.Size(104, 16)
        Me.LabelControl135.TabIndex = 28
        Me.LabelControl135.Text = "Raise Waistline:"
        '
        'LabelControl85
        '
        Me.LabelControl85.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl85.Appearance.Options.UseFont = True
        Me.LabelControl85.Location = New System.Drawing.Point(19, 152)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(113, 16)
        Me.LabelControl85.TabIndex = 27
        Me.LabelControl85.Text = "Shoulder Length:"
        '
        'LabelControl87
        '
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.Location = New System.Drawing.Point(20, 242)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl87.TabIndex = 25
        Me.LabelControl87.Text = "Button Size:"
        '
        'LabelControl89
        '
        Me.LabelControl89.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl89.Appearance.Options.UseFont = True
        Me.LabelControl89.Location = New System.Drawing.Point(19, 126)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl89.TabIndex = 26
        Me.LabelControl89.Text = "Shoulder Height:"
        '
        'LabelControl107
        '
        Me.LabelControl107.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl107.Appearance.Options.UseFont = True
        Me.LabelControl107.Location = New System.Drawing.Point(19, 18)
        Me.LabelControl107.Name = "LabelControl107"
        Me.LabelControl107.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl107.TabIndex = 25
        Me.LabelControl107.Text = "Armhole Depth:"
        '
        'GroupControl42
        '
        Me.GroupControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl42.Appearance.Options.UseBackColor = True
        Me.GroupControl42.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl42.AppearanceCaption.Options.UseFont = True
        Me.GroupControl42.Controls.Add(Me.XtraScrollableControl47)
        Me.GroupControl42.Location = New System.Drawing.Point(16, 298)
        Me.GroupControl42.Name = "GroupControl42"
        Me.GroupControl42.Size = New System.Drawing.Size(220, 171)
        Me.GroupControl42.TabIndex = 133
        Me.GroupControl42.Text = "Neckline Settings"
        '
        'XtraScrollableControl47
        '
        Me.XtraScrollableControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl47.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl47.Controls.Add(Me.cmbNeckSplit)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl128)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbNeckPoint)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbNeckWidth)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbBNeckDepth)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl129)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl130)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl131)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl132)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbFNeckDepth)
        Me.XtraScrollableControl47.Dock = System.Windows.Forms.DockStyle.Fill
    End Sub

End Class
