Partial Class frmToddlers
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmToddlers))
        Me.cmbSkirtGathers.Enabled = False
        Me.cmbSkirtGathers.Location = New System.Drawing.Point(147, 47)
        Me.cmbSkirtGathers.Name = "cmbSkirtGathers"
        Me.cmbSkirtGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkirtGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbSkirtGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkirtGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtGathers.Properties.DropDownRows = 15
        Me.cmbSkirtGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSkirtGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSkirtGathers.Size = New System.Drawing.Size(63, 22)
        Me.cmbSkirtGathers.TabIndex = 32
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(13, 50)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl6.TabIndex = 31
        Me.LabelControl6.Text = "Skirt Gathers:"
        '
        'optBodLength2
        '
        Me.optBodLength2.Location = New System.Drawing.Point(135, 656)
        Me.optBodLength2.Name = "optBodLength2"
        Me.optBodLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optBodLength2.Properties.Appearance.Options.UseFont = True
        Me.optBodLength2.Properties.Caption = "Midriff Waist"
        Me.optBodLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodLength2.Properties.RadioGroupIndex = 1
        Me.optBodLength2.Size = New System.Drawing.Size(105, 19)
        Me.optBodLength2.TabIndex = 141
        Me.optBodLength2.TabStop = False
        Me.optBodLength2.Tag = "2"
        Me.optBodLength2.Visible = False
        '
        'optLegCut5
        '
        Me.optLegCut5.Location = New System.Drawing.Point(37, 576)
        Me.optLegCut5.Name = "optLegCut5"
        Me.optLegCut5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optLegCut5.Properties.Appearance.Options.UseFont = True
        Me.optLegCut5.Properties.Caption = "Boot Cut"
        Me.optLegCut5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLegCut5.Properties.RadioGroupIndex = 1
        Me.optLegCut5.Size = New System.Drawing.Size(105, 19)
        Me.optLegCut5.TabIndex = 7
        Me.optLegCut5.TabStop = False
        Me.optLegCut5.Tag = "5"
        Me.optLegCut5.Visible = False
        '
        'optHemSweep3
        '
        Me.optHemSweep3.Location = New System.Drawing.Point(24, 631)
        Me.optHemSweep3.Name = "optHemSweep3"
        Me.optHemSweep3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHemSweep3.Properties.Appearance.Options.UseFont = True
        Me.optHemSweep3.Properties.Caption = "Tapered"
        Me.optHemSweep3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemSweep3.Properties.RadioGroupIndex = 1
        Me.optHemSweep3.Size = New System.Drawing.Size(105, 19)
        Me.optHemSweep3.TabIndex = 1
        Me.optHemSweep3.TabStop = False
        Me.optHemSweep3.Tag = "3"
        Me.optHemSweep3.Visible = False
        '
        'optLegCut2
        '
        Me.optLegCut2.Location = New System.Drawing.Point(24, 657)
        Me.optLegCut2.Name = "optLegCut2"
        Me.optLegCut2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optLegCut2.Properties.Appearance.Options.UseFont = True
        Me.optLegCut2.Properties.Caption = "Tapered"
        Me.optLegCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLegCut2.Properties.RadioGroupIndex = 1
        Me.optLegCut2.Size = New System.Drawing.Size(105, 19)
        Me.optLegCut2.TabIndex = 1
        Me.optLegCut2.TabStop = False
        Me.optLegCut2.Tag = "2"
        Me.optLegCut2.Visible = False
        '
        'optBodLength3
        '
        Me.optBodLength3.Location = New System.Drawing.Point(135, 631)
        Me.optBodLength3.Name = "optBodLength3"
        Me.optBodLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optBodLength3.Properties.Appearance.Options.UseFont = True
        Me.optBodLength3.Properties.Caption = "Empire Waist"
        Me.optBodLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodLength3.Properties.RadioGroupIndex = 1
        Me.optBodLength3.Size = New System.Drawing.Size(105, 19)
        Me.optBodLength3.TabIndex = 3
        Me.optBodLength3.TabStop = False
        Me.optBodLength3.Tag = "3"
        Me.optBodLength3.Visible = False
        '
        'GroupControl25
        '
        Me.GroupControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl25.Appearance.Options.UseBackColor = True
        Me.GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl25.AppearanceCaption.Options.UseFont = True
        Me.GroupControl25.Controls.Add(Me.XtraScrollableControl8)
        Me.GroupControl25.Location = New System.Drawing.Point(509, 11)
        Me.GroupControl25.Name = "GroupControl25"
        Me.GroupControl25.Size = New System.Drawing.Size(220, 120)
        Me.GroupControl25.TabIndex = 140
        Me.GroupControl25.Text = "Neckline Shape"
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.seBNeckLeftRight)
        Me.XtraScrollableControl8.Controls.Add(Me.seFNeckLeftRight)
        Me.XtraScrollableControl8.Controls.Add(Me.LabelControl94)
        Me.XtraScrollableControl8.Controls.Add(Me.btnBNeckReset)
        Me.XtraScrollableControl8.Controls.Add(Me.btnFNeckReset)
        Me.XtraScrollableControl8.Controls.Add(Me.LabelControl108)
        Me.XtraScrollableControl8.Controls.Add(Me.LabelControl123)
        Me.XtraScrollableControl8.Controls.Add(Me.LabelControl124)
        Me.XtraScrollableControl8.Controls.Add(Me.seBNeckUpDown)
        Me.XtraScrollableControl8.Controls.Add(Me.seFNeckUpDown)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(216, 95)
        Me.XtraScrollableControl8.TabIndex = 0
        '
        'seBNeckLeftRight
        '
        Me.seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckLeftRight.Location = New System.Drawing.Point(116, 59)
        Me.seBNeckLeftRight.Name = "seBNeckLeftRight"
        Me.seBNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seBNeckLeftRight.TabIndex = 132
        '
        'seFNeckLeftRight
        '
        Me.seFNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckLeftRight.Location = New System.Drawing.Point(116, 31)
        Me.seFNeckLeftRight.Name = "seFNeckLeftRight"
        Me.seFNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seFNeckLeftRight.TabIndex = 132
        '
        'LabelControl94
        '
        Me.LabelControl94.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl94.Appearance.Options.UseFont = True
        Me.LabelControl94.Location = New System.Drawing.Point(119, 7)
        Me.LabelControl94.Name = "LabelControl94"
        Me.LabelControl94.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl94.TabIndex = 31
        Me.LabelControl94.Text = "Left/Right"
        '
        'btnBNeckReset
        '
        Me.btnBNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBNeckReset.Appearance.Options.UseBackColor = True
        Me.btnBNeckReset.Appearance.Options.UseFont = True
        Me.btnBNeckReset.AutoSize = True
        Me.btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBNeckReset.Location = New System.Drawing.Point(184, 57)
        Me.btnBNeckReset.Name = "btnBNeckReset"
        Me.btnBNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBNeckReset.TabIndex = 47
        '
        'btnFNeckReset
        '
        Me.btnFNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFNeckReset.Appearance.Options.UseBackColor = True
        Me.btnFNeckReset.Appearance.Options.UseFont = True
        Me.btnFNeckReset.AutoSize = True
        Me.btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFNeckReset.Location = New System.Drawing.Point(184, 29)
        Me.btnFNeckReset.Name = "btnFNeckReset"
        Me.btnFNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFNeckReset.TabIndex = 47
        '
        'LabelControl108
        '
        Me.LabelControl108.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl108.Appearance.Options.UseFont = True
        Me.LabelControl108.Location = New System.Drawing.Point(55, 7)
        Me.LabelControl108.Name = "LabelControl108"
        Me.LabelControl108.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl108.TabIndex = 31
        Me.LabelControl108.Text = "Up/Down"
        '
        'LabelControl123
        '
        Me.LabelControl123.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl123.Appearance.Options.UseFont = True
        Me.LabelControl123.Location = New System.Drawing.Point(7, 36)
        Me.LabelControl123.Name = "LabelControl123"
        Me.LabelControl123.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl123.TabIndex = 31
        Me.LabelControl123.Text = "Front:"
        '
        'LabelControl124
        '
        Me.LabelControl124.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl124.Appearance.Options.UseFont = True
        Me.LabelControl124.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl124.Name = "LabelControl124"
        Me.LabelControl124.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl124.TabIndex = 30
        Me.LabelControl124.Text = "Back:"
        '
        'seBNeckUpDown
        '
        Me.seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckUpDown.Location = New System.Drawing.Point(55, 59)
        Me.seBNeckUpDown.Name = "seBNeckUpDown"
        Me.seBNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seBNeckUpDown.TabIndex = 132
        '
        'seFNeckUpDown
        '
        Me.seFNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckUpDown.Location = New System.Drawing.Point(55, 31)
        Me.seFNeckUpDown.Name = "seFNeckUpDown"
        Me.seFNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seFNeckUpDown.TabIndex = 132
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl48)
        Me.GroupControl2.Location = New System.Drawing.Point(509, 141)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(220, 120)
        Me.GroupControl2.TabIndex = 139
        Me.GroupControl2.Text = "Armhole Shape"
        '
        'XtraScrollableControl48
        '
        Me.XtraScrollableControl48.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl48.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl48.Controls.Add(Me.seBArmLeftRight)
        Me.XtraScrollableControl48.Controls.Add(Me.seFArmLeftRight)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl16)
        Me.XtraScrollableControl48.Controls.Add(Me.btnBArmReset)
        Me.XtraScrollableControl48.Controls.Add(Me.btnFArmReset)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl91)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl92)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl93)
        Me.XtraScrollableControl48.Controls.Add(Me.seBArmUpDown)
        Me.XtraScrollableControl48.Controls.Add(Me.seFArmUpDown)
        Me.XtraScrollableControl48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl48.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl48.Name = "XtraScrollableControl48"
        Me.XtraScrollableControl48.Size = New System.Drawing.Size(216, 95)
        Me.XtraScrollableControl48.TabIndex = 0
        '
        'seBArmLeftRight
        '
        Me.seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBArmLeftRight.Location = New System.Drawing.Point(116, 59)
        Me.seBArmLeftRight.Name = "seBArmLeftRight"
        Me.seBArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBArmLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBArmLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seBArmLeftRight.TabIndex = 132
        '
        'seFArmLeftRight
        '
        Me.seFArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFArmLeftRight.Location = New System.Drawing.Point(116, 31)
        Me.seFArmLeftRight.Name = "seFArmLeftRight"
        Me.seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFArmLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seFArmLeftRight.TabIndex = 132
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(119, 7)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl16.TabIndex = 31
        Me.LabelControl16.Text = "Left/Right"
        '
        'btnBArmReset
        '
        Me.btnBArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBArmReset.Appearance.Options.UseBackColor = True
        Me.btnBArmReset.Appearance.Options.UseFont = True
        Me.btnBArmReset.AutoSize = True
        Me.btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBArmReset.Location = New System.Drawing.Point(184, 57)
        Me.btnBArmReset.Name = "btnBArmReset"
        Me.btnBArmReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBArmReset.TabIndex = 47
        '
        'btnFArmReset
        '
        Me.btnFArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFArmReset.Appearance.Options.UseBackColor = True
        Me.btnFArmReset.Appearance.Options.UseFont = True
        Me.btnFArmReset.AutoSize = True
        Me.btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFArmReset.Location = New System.Drawing.Point(184, 29)
        Me.btnFArmReset.Name = "btnFArmReset"
        Me.btnFArmReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFArmReset.TabIndex = 47
        '
        'LabelControl91
        '
        Me.LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl91.Appearance.Options.UseFont = True
        Me.LabelControl91.Location = New System.Drawing.Point(55, 7)
        Me.LabelControl91.Name = "LabelControl91"
        Me.LabelControl91.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl91.TabIndex = 31
        Me.LabelControl91.Text = "Up/Down"
        '
        'LabelControl92
        '
        Me.LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl92.Appearance.Options.UseFont = True
        Me.LabelControl92.Location = New System.Drawing.Point(7, 36)
        Me.LabelControl92.Name = "LabelControl92"
        Me.LabelControl92.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl92.TabIndex = 31
        Me.LabelControl92.Text = "Front:"
        '
        'LabelControl93
        '
        Me.LabelControl93.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl93.Appearance.Options.UseFont = True
        Me.LabelControl93.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl93.Name = "LabelControl93"
        Me.LabelControl93.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl93.TabIndex = 30
        Me.LabelControl93.Text = "Back:"
        '
        'seBArmUpDown
        '
        Me.seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBArmUpDown.Location = New System.Drawing.Point(55, 59)
        Me.seBArmUpDown.Name = "seBArmUpDown"
        Me.seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBArmUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seBArmUpDown.TabIndex = 132
        '
        'seFArmUpDown
        '
        Me.seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFArmUpDown.Location = New System.Drawing.Point(55, 31)
        Me.seFArmUpDown.Name = "seFArmUpDown"
        Me.seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seFArmUpDown.TabIndex = 132
        '
        'GroupControl24
        '
        Me.GroupControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl24.Appearance.Options.UseBackColor = True
        Me.GroupControl24.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl24.AppearanceCaption.Options.UseFont = True
        Me.GroupControl24.Controls.Add(Me.XtraScrollableControl6)
        Me.GroupControl24.Location = New System.Drawing.Point(509, 276)
        Me.GroupControl24.Name = "GroupControl24"
        Me.GroupControl24.Size = New System.Drawing.Size(220, 120)
        Me.GroupControl24.TabIndex = 138
        Me.GroupControl24.Text = "Crotch Shape"
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl6.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl6.Controls.Add(Me.seBPantLeftRight)
        Me.XtraScrollableControl6.Controls.Add(Me.seFPantLeftRight)
        Me.XtraScrollableControl6.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl6.Controls.Add(Me.btnBPantReset)
        Me.XtraScrollableControl6.Controls.Add(Me.btnFPantReset)
        Me.XtraScrollableControl6.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl6.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl6.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl6.Controls.Add(Me.seBPantUpDown)
        Me.XtraScrollableControl6.Controls.Add(Me.seFPantUpDown)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(216, 95)
        Me.XtraScrollableControl6.TabIndex = 0
        '
        'seBPantLeftRight
        '
        Me.seBPantLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBPantLeftRight.Location = New System.Drawing.Point(116, 59)
        Me.seBPantLeftRight.Name = "seBPantLeftRight"
        Me.seBPantLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBPantLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBPantLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBPantLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBPantLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBPantLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seBPantLeftRight.TabIndex = 132
        '
        'seFPantLeftRight
        '
        Me.seFPantLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFPantLeftRight.Location = New System.Drawing.Point(116, 31)
        Me.seFPantLeftRight.Name = "seFPantLeftRight"
        Me.seFPantLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFPantLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFPantLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFPantLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFPantLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFPantLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seFPantLeftRight.TabIndex = 132
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(119, 7)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl8.TabIndex = 31
        Me.LabelControl8.Text = "Left/Right"
        '
        'btnBPantReset
        '
        Me.btnBPantReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBPantReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBPantReset.Appearance.Options.UseBackColor = True
        Me.btnBPantReset.Appearance.Options.UseFont = True
        Me.btnBPantReset.AutoSize = True
        Me.btnBPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBPantReset.ImageOptions.Image = CType(resources.GetObject("btnBPantReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBPantReset.Location = New System.Drawing.Point(184, 57)
        Me.btnBPantReset.Name = "btnBPantReset"
        Me.btnBPantReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBPantReset.TabIndex = 47
        '
        'btnFPantReset
        '
        Me.btnFPantReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFPantReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFPantReset.Appearance.Options.UseBackColor = True
        Me.btnFPantReset.Appearance.Options.UseFont = True
        Me.btnFPantReset.AutoSize = True
        Me.btnFPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFPantReset.ImageOptions.Image = CType(resources.GetObject("btnFPantReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFPantReset.Location = New System.Drawing.Point(184, 29)
        Me.btnFPantReset.Name = "btnFPantReset"
        Me.btnFPantReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFPantReset.TabIndex = 47
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(55, 7)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl9.TabIndex = 31
        Me.LabelControl9.Text = "Up/Down"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(7, 36)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl10.TabIndex = 31
        Me.LabelControl10.Text = "Front:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl15.TabIndex = 30
        Me.LabelControl15.Text = "Back:"
        '
        'seBPantUpDown
        '
        Me.seBPantUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBPantUpDown.Location = New System.Drawing.Point(55, 59)
        Me.seBPantUpDown.Name = "seBPantUpDown"
        Me.seBPantUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBPantUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBPantUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seBPantUpDown.TabIndex = 132
        '
        'seFPantUpDown
        '
        Me.seFPantUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFPantUpDown.Location = New System.Drawing.Point(55, 31)
        Me.seFPantUpDown.Name = "seFPantUpDown"
        Me.seFPantUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFPantUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFPantUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seFPantUpDown.TabIndex = 132
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.XtraScrollableControl7)
        Me.GroupControl9.Location = New System.Drawing.Point(509, 421)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(220, 80)
        Me.GroupControl9.TabIndex = 128
        Me.GroupControl9.Text = "Stretch Type"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.cmbStretch)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(216, 55)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'cmbStretch
        '
        Me.cmbStretch.Location = New System.Drawing.Point(15, 17)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.DropDownRows = 15
        Me.cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbStretch.Size = New System.Drawing.Size(179, 22)
        Me.cmbStretch.TabIndex = 34
        '
        'GroupControl47
        '
        Me.GroupControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl47.Appearance.Options.UseBackColor = True
        Me.GroupControl47.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl47.AppearanceCaption.Options.UseFont = True
        Me.GroupControl47.Controls.Add(Me.XtraScrollableControl46)
        Me.GroupControl47.Location = New System.Drawing.Point(263, 266)
        Me.GroupControl47.Name = "GroupControl47"
        Me.GroupControl47.Size = New System.Drawing.Size(224, 319)
        Me.GroupControl47.TabIndex = 14
        Me.GroupControl47.Text = "Pant Settings"
        '
        'XtraScrollableControl46
        '
        Me.XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl46.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl22)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbKneeDepth)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbWaistband)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl50)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbKneeWidth)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbHemCir)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl98)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl99)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbPantLength)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbFCrotchExt)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl73)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbBCrotchExt)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl38)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl66)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbCrotchWidth)
        Me.XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl46.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl46.Name = "XtraScrollableControl46"
        Me.XtraScrollableControl46.Size = New System.Drawing.Size(220, 294)
        Me.XtraScrollableControl46.TabIndex = 0
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseBackColor = True
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.Location = New System.Drawing.Point(27, 71)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl22.TabIndex = 143
        '
        'cmbKneeDepth
        '
        Me.cmbKneeDepth.Location = New System.Drawing.Point(141, 119)
        Me.cmbKneeDepth.Name = "cmbKneeDepth"
        Me.cmbKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKneeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeDepth.Properties.DropDownRows = 15
        Me.cmbKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbKneeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbKneeDepth.TabIndex = 140
        '
        'cmbWaistband
        '
        Me.cmbWaistband.Enabled = False
        Me.cmbWaistband.Location = New System.Drawing.Point(139, 248)
        Me.cmbWaistband.Name = "cmbWaistband"
        Me.cmbWaistband.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWaistband.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistband.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistband.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbWaistband.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistband.Properties.DropDownRows = 15
        Me.cmbWaistband.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistband.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbWaistband.Size = New System.Drawing.Size(63, 22)
        Me.cmbWaistband.TabIndex = 138
        '
        'LabelControl50
        '
        Me.LabelControl50.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl50.Appearance.Options.UseFont = True
        Me.LabelControl50.Location = New System.Drawing.Point(13, 250)
        Me.LabelControl50.Name = "LabelControl50"
    End Sub

End Class
