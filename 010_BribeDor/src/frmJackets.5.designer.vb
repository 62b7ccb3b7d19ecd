Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(9, 93)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl11.TabIndex = 28
        Me.LabelControl11.Text = "Cap Height:"
        Me.grpSlvHemShape.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvHemShape.Appearance.Options.UseBackColor = True
        Me.grpSlvHemShape.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvHemShape.AppearanceCaption.Options.UseFont = True
        Me.grpSlvHemShape.Controls.Add(Me.XtraScrollableControl18)
        Me.grpSlvHemShape.Location = New System.Drawing.Point(185, 219)
        Me.grpSlvHemShape.Name = "grpSlvHemShape"
        Me.grpSlvHemShape.Size = New System.Drawing.Size(117, 153)
        Me.grpSlvHemShape.TabIndex = 16
        Me.grpSlvHemShape.Text = "Hemline"
        '
        'XtraScrollableControl18
        '
        Me.XtraScrollableControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl18.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape4)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape3)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape2)
        Me.XtraScrollableControl18.Controls.Add(Me.optSleeveHemShape1)
        Me.XtraScrollableControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl18.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl18.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl18.Name = "XtraScrollableControl18"
        Me.XtraScrollableControl18.Size = New System.Drawing.Size(113, 128)
        Me.XtraScrollableControl18.TabIndex = 0
        '
        'optSleeveHemShape4
        '
        Me.optSleeveHemShape4.Enabled = False
        Me.optSleeveHemShape4.Location = New System.Drawing.Point(10, 89)
        Me.optSleeveHemShape4.Name = "optSleeveHemShape4"
        Me.optSleeveHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape4.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape4.Properties.Caption = "Pleated"
        Me.optSleeveHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape4.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape4.Size = New System.Drawing.Size(90, 20)
        Me.optSleeveHemShape4.TabIndex = 6
        Me.optSleeveHemShape4.TabStop = False
        Me.optSleeveHemShape4.Tag = "4"
        '
        'optSleeveHemShape3
        '
        Me.optSleeveHemShape3.Enabled = False
        Me.optSleeveHemShape3.Location = New System.Drawing.Point(10, 63)
        Me.optSleeveHemShape3.Name = "optSleeveHemShape3"
        Me.optSleeveHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape3.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape3.Properties.Caption = "Gathered"
        Me.optSleeveHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape3.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape3.Size = New System.Drawing.Size(90, 20)
        Me.optSleeveHemShape3.TabIndex = 2
        Me.optSleeveHemShape3.TabStop = False
        Me.optSleeveHemShape3.Tag = "3"
        '
        'optSleeveHemShape2
        '
        Me.optSleeveHemShape2.Enabled = False
        Me.optSleeveHemShape2.Location = New System.Drawing.Point(10, 37)
        Me.optSleeveHemShape2.Name = "optSleeveHemShape2"
        Me.optSleeveHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape2.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape2.Properties.Caption = "Curved"
        Me.optSleeveHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape2.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape2.Size = New System.Drawing.Size(90, 20)
        Me.optSleeveHemShape2.TabIndex = 1
        Me.optSleeveHemShape2.TabStop = False
        Me.optSleeveHemShape2.Tag = "2"
        '
        'optSleeveHemShape1
        '
        Me.optSleeveHemShape1.EditValue = True
        Me.optSleeveHemShape1.Enabled = False
        Me.optSleeveHemShape1.Location = New System.Drawing.Point(10, 12)
        Me.optSleeveHemShape1.Name = "optSleeveHemShape1"
        Me.optSleeveHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape1.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape1.Properties.Caption = "Straight"
        Me.optSleeveHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape1.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape1.Size = New System.Drawing.Size(90, 20)
        Me.optSleeveHemShape1.TabIndex = 0
        Me.optSleeveHemShape1.Tag = "1"
        '
        'grpSlvUnderarm
        '
        Me.grpSlvUnderarm.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvUnderarm.Appearance.Options.UseBackColor = True
        Me.grpSlvUnderarm.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvUnderarm.AppearanceCaption.Options.UseFont = True
        Me.grpSlvUnderarm.Controls.Add(Me.XtraScrollableControl14)
        Me.grpSlvUnderarm.Location = New System.Drawing.Point(185, 13)
        Me.grpSlvUnderarm.Name = "grpSlvUnderarm"
        Me.grpSlvUnderarm.Size = New System.Drawing.Size(120, 200)
        Me.grpSlvUnderarm.TabIndex = 14
        Me.grpSlvUnderarm.Text = "Underarm"
        '
        'XtraScrollableControl14
        '
        Me.XtraScrollableControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl14.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl14.Controls.Add(Me.chkSleeveGusset)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam4)
        Me.XtraScrollableControl14.Controls.Add(Me.LabelControl34)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam3)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam2)
        Me.XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam1)
        Me.XtraScrollableControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl14.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl14.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl14.Name = "XtraScrollableControl14"
        Me.XtraScrollableControl14.Size = New System.Drawing.Size(116, 175)
        Me.XtraScrollableControl14.TabIndex = 0
        '
        'chkSleeveGusset
        '
        Me.chkSleeveGusset.Location = New System.Drawing.Point(12, 141)
        Me.chkSleeveGusset.Name = "chkSleeveGusset"
        Me.chkSleeveGusset.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSleeveGusset.Properties.Appearance.Options.UseFont = True
        Me.chkSleeveGusset.Properties.Caption = "Gusset"
        Me.chkSleeveGusset.Size = New System.Drawing.Size(83, 20)
        Me.chkSleeveGusset.TabIndex = 37
        '
        'optUnderarmSeam4
        '
        Me.optUnderarmSeam4.Enabled = False
        Me.optUnderarmSeam4.Location = New System.Drawing.Point(10, 90)
        Me.optUnderarmSeam4.Name = "optUnderarmSeam4"
        Me.optUnderarmSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam4.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam4.Properties.Caption = "Flared"
        Me.optUnderarmSeam4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam4.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam4.Size = New System.Drawing.Size(90, 20)
        Me.optUnderarmSeam4.TabIndex = 6
        Me.optUnderarmSeam4.TabStop = False
        Me.optUnderarmSeam4.Tag = "4"
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.Options.UseBackColor = True
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl34.Location = New System.Drawing.Point(12, 124)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(87, 2)
        Me.LabelControl34.TabIndex = 39
        '
        'optUnderarmSeam3
        '
        Me.optUnderarmSeam3.Enabled = False
        Me.optUnderarmSeam3.Location = New System.Drawing.Point(10, 64)
        Me.optUnderarmSeam3.Name = "optUnderarmSeam3"
        Me.optUnderarmSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam3.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam3.Properties.Caption = "Curved"
        Me.optUnderarmSeam3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam3.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam3.Size = New System.Drawing.Size(90, 20)
        Me.optUnderarmSeam3.TabIndex = 2
        Me.optUnderarmSeam3.TabStop = False
        Me.optUnderarmSeam3.Tag = "3"
        '
        'optUnderarmSeam2
        '
        Me.optUnderarmSeam2.Enabled = False
        Me.optUnderarmSeam2.Location = New System.Drawing.Point(10, 38)
        Me.optUnderarmSeam2.Name = "optUnderarmSeam2"
        Me.optUnderarmSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam2.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam2.Properties.Caption = "Straight"
        Me.optUnderarmSeam2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam2.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam2.Size = New System.Drawing.Size(90, 20)
        Me.optUnderarmSeam2.TabIndex = 1
        Me.optUnderarmSeam2.TabStop = False
        Me.optUnderarmSeam2.Tag = "2"
        '
        'optUnderarmSeam1
        '
        Me.optUnderarmSeam1.EditValue = True
        Me.optUnderarmSeam1.Enabled = False
        Me.optUnderarmSeam1.Location = New System.Drawing.Point(10, 13)
        Me.optUnderarmSeam1.Name = "optUnderarmSeam1"
        Me.optUnderarmSeam1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnderarmSeam1.Properties.Appearance.Options.UseFont = True
        Me.optUnderarmSeam1.Properties.Caption = "Tapered"
        Me.optUnderarmSeam1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam1.Properties.RadioGroupIndex = 1
        Me.optUnderarmSeam1.Size = New System.Drawing.Size(90, 20)
        Me.optUnderarmSeam1.TabIndex = 0
        Me.optUnderarmSeam1.Tag = "1"
        '
        'grpSlvSettings
        '
        Me.grpSlvSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvSettings.Appearance.Options.UseBackColor = True
        Me.grpSlvSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSlvSettings.Controls.Add(Me.XtraScrollableControl24)
        Me.grpSlvSettings.Location = New System.Drawing.Point(642, 15)
        Me.grpSlvSettings.Name = "grpSlvSettings"
        Me.grpSlvSettings.Size = New System.Drawing.Size(202, 329)
        Me.grpSlvSettings.TabIndex = 10
        Me.grpSlvSettings.Text = "Settings"
        '
        'XtraScrollableControl24
        '
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleevePleatWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveFlare)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowCir)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHemWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffLength)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHemCir)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveLength)
        Me.XtraScrollableControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl24.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl24.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl24.Name = "XtraScrollableControl24"
        Me.XtraScrollableControl24.Size = New System.Drawing.Size(198, 304)
        Me.XtraScrollableControl24.TabIndex = 0
        '
        'cmbSleevePleatWidth
        '
        Me.cmbSleevePleatWidth.Enabled = False
        Me.cmbSleevePleatWidth.Location = New System.Drawing.Point(118, 182)
        Me.cmbSleevePleatWidth.Name = "cmbSleevePleatWidth"
        Me.cmbSleevePleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleevePleatWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleevePleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleevePleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleevePleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleevePleatWidth.Properties.DropDownRows = 15
        Me.cmbSleevePleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleevePleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleevePleatWidth.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleevePleatWidth.TabIndex = 35
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(10, 239)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl3.TabIndex = 21
        Me.LabelControl3.Text = "Cuff Length:"
        '
        'cmbSleeveFlare
        '
        Me.cmbSleeveFlare.Enabled = False
        Me.cmbSleeveFlare.Location = New System.Drawing.Point(118, 157)
        Me.cmbSleeveFlare.Name = "cmbSleeveFlare"
        Me.cmbSleeveFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveFlare.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveFlare.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveFlare.Properties.DropDownRows = 15
        Me.cmbSleeveFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveFlare.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveFlare.TabIndex = 34
        '
        'cmbSleeveElbowCir
        '
        Me.cmbSleeveElbowCir.Enabled = False
        Me.cmbSleeveElbowCir.Location = New System.Drawing.Point(118, 122)
        Me.cmbSleeveElbowCir.Name = "cmbSleeveElbowCir"
        Me.cmbSleeveElbowCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveElbowCir.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowCir.Properties.DropDownRows = 15
        Me.cmbSleeveElbowCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowCir.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveElbowCir.TabIndex = 33
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(13, 270)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl2.TabIndex = 20
        Me.LabelControl2.Text = "Cuff Width:"
        '
        'cmbSleeveElbowDepth
        '
        Me.cmbSleeveElbowDepth.Enabled = False
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(118, 97)
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveElbowDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveElbowDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowDepth.Properties.DropDownRows = 15
        Me.cmbSleeveElbowDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowDepth.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveElbowDepth.TabIndex = 32
        '
        'cmbSleeveHemWidth
        '
        Me.cmbSleeveHemWidth.Enabled = False
        Me.cmbSleeveHemWidth.Location = New System.Drawing.Point(118, 67)
        Me.cmbSleeveHemWidth.Name = "cmbSleeveHemWidth"
        Me.cmbSleeveHemWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveHemWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHemWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveHemWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveHemWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHemWidth.Properties.DropDownRows = 15
        Me.cmbSleeveHemWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHemWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveHemWidth.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveHemWidth.TabIndex = 31
        '
        'cmbSleeveCuffWidth
        '
        Me.cmbSleeveCuffWidth.Location = New System.Drawing.Point(118, 267)
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveCuffWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveCuffWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffWidth.Properties.DropDownRows = 15
        Me.cmbSleeveCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffWidth.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveCuffWidth.TabIndex = 19
        '
        'cmbSleeveCuffLength
        '
        Me.cmbSleeveCuffLength.Location = New System.Drawing.Point(118, 236)
        Me.cmbSleeveCuffLength.Name = "cmbSleeveCuffLength"
        Me.cmbSleeveCuffLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveCuffLength.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCuffLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCuffLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCuffLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffLength.Properties.DropDownRows = 15
        Me.cmbSleeveCuffLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffLength.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveCuffLength.TabIndex = 18
        '
        'cmbSleeveHemCir
        '
        Me.cmbSleeveHemCir.Enabled = False
        Me.cmbSleeveHemCir.Location = New System.Drawing.Point(118, 40)
        Me.cmbSleeveHemCir.Name = "cmbSleeveHemCir"
        Me.cmbSleeveHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveHemCir.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHemCir.Properties.DropDownRows = 15
        Me.cmbSleeveHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveHemCir.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveHemCir.TabIndex = 30
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(13, 221)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl1.TabIndex = 17
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(12, 185)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl10.TabIndex = 29
        Me.LabelControl10.Text = "Pleat Width:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(12, 160)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl9.TabIndex = 28
        Me.LabelControl9.Text = "Sleeve Flare"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(12, 126)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl8.TabIndex = 27
        Me.LabelControl8.Text = "Elbow Circum:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(12, 100)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl7.TabIndex = 26
        Me.LabelControl7.Text = "Elbow Depth:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(12, 70)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(73, 16)
        Me.LabelControl6.TabIndex = 25
        Me.LabelControl6.Text = "Hem Allow:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(11, 43)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl5.TabIndex = 24
        Me.LabelControl5.Text = "Hem Circum:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(11, 12)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(100, 16)
        Me.LabelControl4.TabIndex = 23
        Me.LabelControl4.Text = "Sleeve Length:"
        '
        'cmbSleeveLength
        '
        Me.cmbSleeveLength.Enabled = False
        Me.cmbSleeveLength.Location = New System.Drawing.Point(118, 9)
        Me.cmbSleeveLength.Name = "cmbSleeveLength"
        Me.cmbSleeveLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveLength.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveLength.Properties.DropDownRows = 15
        Me.cmbSleeveLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveLength.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveLength.TabIndex = 22
        '
        'grpSlvPlacket
        '
        Me.grpSlvPlacket.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvPlacket.Appearance.Options.UseBackColor = True
        Me.grpSlvPlacket.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvPlacket.AppearanceCaption.Options.UseFont = True
        Me.grpSlvPlacket.Controls.Add(Me.XtraScrollableControl23)
        Me.grpSlvPlacket.Location = New System.Drawing.Point(319, 219)
        Me.grpSlvPlacket.Name = "grpSlvPlacket"
        Me.grpSlvPlacket.Size = New System.Drawing.Size(132, 153)
        Me.grpSlvPlacket.TabIndex = 8
        Me.grpSlvPlacket.Text = "Plackets"
        '
        'XtraScrollableControl23
        '
        Me.XtraScrollableControl23.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl23.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket3)
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket2)
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket1)
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket0)
        Me.XtraScrollableControl23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl23.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl23.Name = "XtraScrollableControl23"
        Me.XtraScrollableControl23.Size = New System.Drawing.Size(128, 128)
        Me.XtraScrollableControl23.TabIndex = 0
        '
        'optPlacket3
        '
        Me.optPlacket3.Enabled = False
        Me.optPlacket3.Location = New System.Drawing.Point(10, 91)
        Me.optPlacket3.Name = "optPlacket3"
        Me.optPlacket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket3.Properties.Appearance.Options.UseFont = True
        Me.optPlacket3.Properties.Caption = "Facing"
        Me.optPlacket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket3.Properties.RadioGroupIndex = 1
        Me.optPlacket3.Size = New System.Drawing.Size(100, 20)
        Me.optPlacket3.TabIndex = 3
        Me.optPlacket3.TabStop = False
        Me.optPlacket3.Tag = "3"
        '
        'optPlacket2
        '
        Me.optPlacket2.Enabled = False
        Me.optPlacket2.Location = New System.Drawing.Point(10, 61)
        Me.optPlacket2.Name = "optPlacket2"
        Me.optPlacket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket2.Properties.Appearance.Options.UseFont = True
        Me.optPlacket2.Properties.Caption = "Bias Bound"
        Me.optPlacket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket2.Properties.RadioGroupIndex = 1
        Me.optPlacket2.Size = New System.Drawing.Size(111, 20)
        Me.optPlacket2.TabIndex = 2
        Me.optPlacket2.TabStop = False
        Me.optPlacket2.Tag = "2"
        '
        'optPlacket1
        '
        Me.optPlacket1.Enabled = False
        Me.optPlacket1.Location = New System.Drawing.Point(10, 35)
        Me.optPlacket1.Name = "optPlacket1"
        Me.optPlacket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket1.Properties.Appearance.Options.UseFont = True
        Me.optPlacket1.Properties.Caption = "Tailored"
        Me.optPlacket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket1.Properties.RadioGroupIndex = 1
        Me.optPlacket1.Size = New System.Drawing.Size(111, 20)
        Me.optPlacket1.TabIndex = 1
        Me.optPlacket1.TabStop = False
        Me.optPlacket1.Tag = "1"
        '
        'optPlacket0
        '
        Me.optPlacket0.EditValue = True
        Me.optPlacket0.Location = New System.Drawing.Point(10, 8)
        Me.optPlacket0.Name = "optPlacket0"
        Me.optPlacket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket0.Properties.Appearance.Options.UseFont = True
        Me.optPlacket0.Properties.Caption = "No Placket"
        Me.optPlacket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket0.Properties.RadioGroupIndex = 1
        Me.optPlacket0.Size = New System.Drawing.Size(111, 20)
        Me.optPlacket0.TabIndex = 0
        Me.optPlacket0.Tag = "0"
        '
        'grpSlvLength
        '
        Me.grpSlvLength.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvLength.Appearance.Options.UseBackColor = True
        Me.grpSlvLength.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvLength.AppearanceCaption.Options.UseFont = True
        Me.grpSlvLength.Controls.Add(Me.XtraScrollableControl19)
        Me.grpSlvLength.Location = New System.Drawing.Point(321, 13)
        Me.grpSlvLength.Name = "grpSlvLength"
        Me.grpSlvLength.Size = New System.Drawing.Size(132, 200)
        Me.grpSlvLength.TabIndex = 5
        Me.grpSlvLength.Text = "Length"
        '
        'XtraScrollableControl19
        '
        Me.XtraScrollableControl19.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl19.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl19.Controls.Add(Me.chkDetachable)
        Me.XtraScrollableControl19.Controls.Add(Me.LabelControl35)
        Me.XtraScrollableControl19.Controls.Add(Me.optSlvLength4)
        Me.XtraScrollableControl19.Controls.Add(Me.optSlvLength3)
        Me.XtraScrollableControl19.Controls.Add(Me.optSlvLength2)
        Me.XtraScrollableControl19.Controls.Add(Me.optSlvLength1)
        Me.XtraScrollableControl19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl19.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl19.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl19.Name = "XtraScrollableControl19"
        Me.XtraScrollableControl19.Size = New System.Drawing.Size(128, 175)
        Me.XtraScrollableControl19.TabIndex = 0
        '
        'chkDetachable
        '
        Me.chkDetachable.Enabled = False
        Me.chkDetachable.Location = New System.Drawing.Point(7, 141)
        Me.chkDetachable.Name = "chkDetachable"
        Me.chkDetachable.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDetachable.Properties.Appearance.Options.UseFont = True
        Me.chkDetachable.Properties.Caption = "Convertible"
        Me.chkDetachable.Size = New System.Drawing.Size(98, 20)
        Me.chkDetachable.TabIndex = 38
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseBackColor = True
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl35.Location = New System.Drawing.Point(12, 128)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(87, 2)
        Me.LabelControl35.TabIndex = 36
        '
        'optSlvLength4
        '
        Me.optSlvLength4.EditValue = True
        Me.optSlvLength4.Enabled = False
        Me.optSlvLength4.Location = New System.Drawing.Point(12, 92)
        Me.optSlvLength4.Name = "optSlvLength4"
        Me.optSlvLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength4.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength4.Properties.Caption = "Wrist"
        Me.optSlvLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength4.Properties.RadioGroupIndex = 1
        Me.optSlvLength4.Size = New System.Drawing.Size(90, 20)
        Me.optSlvLength4.TabIndex = 6
        Me.optSlvLength4.Tag = "4"
        '
        'optSlvLength3
        '
        Me.optSlvLength3.Enabled = False
        Me.optSlvLength3.Location = New System.Drawing.Point(12, 67)
        Me.optSlvLength3.Name = "optSlvLength3"
        Me.optSlvLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength3.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength3.Properties.Caption = "Three Qtr"
        Me.optSlvLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength3.Properties.RadioGroupIndex = 1
        Me.optSlvLength3.Size = New System.Drawing.Size(109, 20)
        Me.optSlvLength3.TabIndex = 2
        Me.optSlvLength3.TabStop = False
        Me.optSlvLength3.Tag = "3"
        '
        'optSlvLength2
        '
        Me.optSlvLength2.Enabled = False
        Me.optSlvLength2.Location = New System.Drawing.Point(12, 40)
        Me.optSlvLength2.Name = "optSlvLength2"
        Me.optSlvLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength2.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength2.Properties.Caption = "Elbow"
        Me.optSlvLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength2.Properties.RadioGroupIndex = 1
        Me.optSlvLength2.Size = New System.Drawing.Size(90, 20)
        Me.optSlvLength2.TabIndex = 1
        Me.optSlvLength2.TabStop = False
        Me.optSlvLength2.Tag = "2"
        '
        'optSlvLength1
        '
        Me.optSlvLength1.Enabled = False
        Me.optSlvLength1.Location = New System.Drawing.Point(12, 15)
        Me.optSlvLength1.Name = "optSlvLength1"
        Me.optSlvLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength1.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength1.Properties.Caption = "Short"
        Me.optSlvLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    End Sub

End Class
