Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDresses))
        Me.LabelControl102.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl102.Appearance.Options.UseFont = True
        Me.LabelControl102.Location = New System.Drawing.Point(13, 31)
        Me.LabelControl102.Name = "LabelControl102"
        Me.LabelControl102.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl102.TabIndex = 23
        Me.LabelControl102.Text = "Upper Front:"
        '
        'cmbBShoulderDartLen
        '
        Me.cmbBShoulderDartLen.Location = New System.Drawing.Point(127, 156)
        Me.cmbBShoulderDartLen.Name = "cmbBShoulderDartLen"
        Me.cmbBShoulderDartLen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBShoulderDartLen.Properties.Appearance.Options.UseFont = True
        Me.cmbBShoulderDartLen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBShoulderDartLen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBShoulderDartLen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBShoulderDartLen.Properties.DropDownRows = 15
        Me.cmbBShoulderDartLen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBShoulderDartLen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBShoulderDartLen.Size = New System.Drawing.Size(63, 22)
        Me.cmbBShoulderDartLen.TabIndex = 34
        '
        'LabelControl101
        '
        Me.LabelControl101.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl101.Appearance.Options.UseFont = True
        Me.LabelControl101.Location = New System.Drawing.Point(13, 57)
        Me.LabelControl101.Name = "LabelControl101"
        Me.LabelControl101.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl101.TabIndex = 24
        Me.LabelControl101.Text = "Lower Front:"
        '
        'LabelControl85
        '
        Me.LabelControl85.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl85.Appearance.Options.UseFont = True
        Me.LabelControl85.Location = New System.Drawing.Point(14, 82)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl85.TabIndex = 25
        Me.LabelControl85.Text = "Upper Back:"
        '
        'cmbBLDartLength
        '
        Me.cmbBLDartLength.Location = New System.Drawing.Point(127, 105)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbBLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBLDartLength.Properties.DropDownRows = 15
        Me.cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBLDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbBLDartLength.TabIndex = 32
        '
        'LabelControl48
        '
        Me.LabelControl48.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl48.Appearance.Options.UseFont = True
        Me.LabelControl48.Location = New System.Drawing.Point(14, 108)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl48.TabIndex = 26
        Me.LabelControl48.Text = "Lower Back:"
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(14, 159)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl47.TabIndex = 28
        Me.LabelControl47.Text = "Back Shoulder:"
        '
        'cmbBUDartLength
        '
        Me.cmbBUDartLength.Location = New System.Drawing.Point(127, 79)
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBUDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbBUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBUDartLength.Properties.DropDownRows = 15
        Me.cmbBUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBUDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbBUDartLength.TabIndex = 31
        '
        'cmbFLDartLength
        '
        Me.cmbFLDartLength.Location = New System.Drawing.Point(127, 54)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbFLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFLDartLength.Properties.DropDownRows = 15
        Me.cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFLDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbFLDartLength.TabIndex = 30
        '
        'GroupControl17
        '
        Me.GroupControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl17.Appearance.Options.UseBackColor = True
        Me.GroupControl17.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl17.AppearanceCaption.Options.UseFont = True
        Me.GroupControl17.Controls.Add(Me.optBTorsoDarts2)
        Me.GroupControl17.Controls.Add(Me.optBTorsoDarts0)
        Me.GroupControl17.Controls.Add(Me.optBTorsoDarts1)
        Me.GroupControl17.Controls.Add(Me.optBTorsoDarts4)
        Me.GroupControl17.Controls.Add(Me.optBTorsoDarts3)
        Me.GroupControl17.Location = New System.Drawing.Point(391, 194)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(160, 170)
        Me.GroupControl17.TabIndex = 58
        Me.GroupControl17.Text = "Back Torso Darts"
        '
        'optBTorsoDarts2
        '
        Me.optBTorsoDarts2.Location = New System.Drawing.Point(19, 81)
        Me.optBTorsoDarts2.Name = "optBTorsoDarts2"
        Me.optBTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts2.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts2.Properties.Caption = "2 Darts"
        Me.optBTorsoDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts2.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts2.Size = New System.Drawing.Size(105, 20)
        Me.optBTorsoDarts2.TabIndex = 2
        Me.optBTorsoDarts2.TabStop = False
        Me.optBTorsoDarts2.Tag = "2"
        '
        'optBTorsoDarts0
        '
        Me.optBTorsoDarts0.Location = New System.Drawing.Point(19, 31)
        Me.optBTorsoDarts0.Name = "optBTorsoDarts0"
        Me.optBTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optBTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts0.Size = New System.Drawing.Size(105, 20)
        Me.optBTorsoDarts0.TabIndex = 0
        Me.optBTorsoDarts0.TabStop = False
        Me.optBTorsoDarts0.Tag = "0"
        '
        'optBTorsoDarts1
        '
        Me.optBTorsoDarts1.EditValue = True
        Me.optBTorsoDarts1.Location = New System.Drawing.Point(19, 56)
        Me.optBTorsoDarts1.Name = "optBTorsoDarts1"
        Me.optBTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts1.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts1.Properties.Caption = "1 Dart"
        Me.optBTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts1.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts1.Size = New System.Drawing.Size(105, 20)
        Me.optBTorsoDarts1.TabIndex = 1
        Me.optBTorsoDarts1.Tag = "1"
        '
        'optBTorsoDarts4
        '
        Me.optBTorsoDarts4.Location = New System.Drawing.Point(19, 133)
        Me.optBTorsoDarts4.Name = "optBTorsoDarts4"
        Me.optBTorsoDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts4.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts4.Properties.Caption = "4 Darts"
        Me.optBTorsoDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts4.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts4.Size = New System.Drawing.Size(105, 20)
        Me.optBTorsoDarts4.TabIndex = 1
        Me.optBTorsoDarts4.TabStop = False
        Me.optBTorsoDarts4.Tag = "4"
        '
        'optBTorsoDarts3
        '
        Me.optBTorsoDarts3.Location = New System.Drawing.Point(19, 108)
        Me.optBTorsoDarts3.Name = "optBTorsoDarts3"
        Me.optBTorsoDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts3.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts3.Properties.Caption = "3 Darts"
        Me.optBTorsoDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts3.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts3.Size = New System.Drawing.Size(105, 20)
        Me.optBTorsoDarts3.TabIndex = 1
        Me.optBTorsoDarts3.TabStop = False
        Me.optBTorsoDarts3.Tag = "3"
        '
        'GroupControl16
        '
        Me.GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl16.Appearance.Options.UseBackColor = True
        Me.GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl16.AppearanceCaption.Options.UseFont = True
        Me.GroupControl16.Controls.Add(Me.optFTorsoDarts2)
        Me.GroupControl16.Controls.Add(Me.optFTorsoDarts0)
        Me.GroupControl16.Controls.Add(Me.optFTorsoDarts1)
        Me.GroupControl16.Controls.Add(Me.optFTorsoDarts4)
        Me.GroupControl16.Controls.Add(Me.optFTorsoDarts3)
        Me.GroupControl16.Location = New System.Drawing.Point(391, 13)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(160, 170)
        Me.GroupControl16.TabIndex = 57
        Me.GroupControl16.Text = "Front Torso Darts"
        '
        'optFTorsoDarts2
        '
        Me.optFTorsoDarts2.Location = New System.Drawing.Point(19, 85)
        Me.optFTorsoDarts2.Name = "optFTorsoDarts2"
        Me.optFTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts2.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts2.Properties.Caption = "2 Darts"
        Me.optFTorsoDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts2.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts2.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts2.TabIndex = 2
        Me.optFTorsoDarts2.TabStop = False
        Me.optFTorsoDarts2.Tag = "2"
        '
        'optFTorsoDarts0
        '
        Me.optFTorsoDarts0.Location = New System.Drawing.Point(19, 35)
        Me.optFTorsoDarts0.Name = "optFTorsoDarts0"
        Me.optFTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optFTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts0.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts0.TabIndex = 0
        Me.optFTorsoDarts0.TabStop = False
        Me.optFTorsoDarts0.Tag = "0"
        '
        'optFTorsoDarts1
        '
        Me.optFTorsoDarts1.EditValue = True
        Me.optFTorsoDarts1.Location = New System.Drawing.Point(19, 60)
        Me.optFTorsoDarts1.Name = "optFTorsoDarts1"
        Me.optFTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts1.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts1.Properties.Caption = "1 Dart"
        Me.optFTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts1.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts1.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts1.TabIndex = 1
        Me.optFTorsoDarts1.Tag = "1"
        '
        'optFTorsoDarts4
        '
        Me.optFTorsoDarts4.Location = New System.Drawing.Point(19, 135)
        Me.optFTorsoDarts4.Name = "optFTorsoDarts4"
        Me.optFTorsoDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts4.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts4.Properties.Caption = "4 Darts"
        Me.optFTorsoDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts4.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts4.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts4.TabIndex = 1
        Me.optFTorsoDarts4.TabStop = False
        Me.optFTorsoDarts4.Tag = "4"
        '
        'optFTorsoDarts3
        '
        Me.optFTorsoDarts3.Location = New System.Drawing.Point(19, 110)
        Me.optFTorsoDarts3.Name = "optFTorsoDarts3"
        Me.optFTorsoDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts3.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts3.Properties.Caption = "3 Darts"
        Me.optFTorsoDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts3.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts3.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts3.TabIndex = 1
        Me.optFTorsoDarts3.TabStop = False
        Me.optFTorsoDarts3.Tag = "3"
        '
        'tabSleeve
        '
        Me.tabSleeve.AutoScroll = True
        Me.tabSleeve.Controls.Add(Me.GroupControl50)
        Me.tabSleeve.Controls.Add(Me.GroupControl48)
        Me.tabSleeve.Controls.Add(Me.grpSlvCap)
        Me.tabSleeve.Controls.Add(Me.grpSlvSettings)
        Me.tabSleeve.Controls.Add(Me.grpSlvPlacket)
        Me.tabSleeve.Controls.Add(Me.grpSlvGodet)
        Me.tabSleeve.Controls.Add(Me.grpSlvLength)
        Me.tabSleeve.Controls.Add(Me.grpSlvHemShape)
        Me.tabSleeve.Controls.Add(Me.grpSlvUnderarm)
        Me.tabSleeve.ImageOptions.Image = CType(resources.GetObject("tabSleeve.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSleeve.Name = "tabSleeve"
        Me.tabSleeve.Size = New System.Drawing.Size(945, 706)
        Me.tabSleeve.Text = "Sleeve"
        '
        'GroupControl50
        '
        Me.GroupControl50.Appearance.Options.UseFont = True
        Me.GroupControl50.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl50.AppearanceCaption.Options.UseFont = True
        Me.GroupControl50.Controls.Add(Me.lstSleeveCuffs)
        Me.GroupControl50.Location = New System.Drawing.Point(495, 13)
        Me.GroupControl50.Name = "GroupControl50"
        Me.GroupControl50.Size = New System.Drawing.Size(150, 522)
        Me.GroupControl50.TabIndex = 366
        Me.GroupControl50.Text = "Sleeve Cuffs"
        '
        'lstSleeveCuffs
        '
        Me.lstSleeveCuffs.Appearance.BackColor = System.Drawing.Color.White
        Me.lstSleeveCuffs.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSleeveCuffs.Appearance.Options.UseBackColor = True
        Me.lstSleeveCuffs.Appearance.Options.UseFont = True
        Me.lstSleeveCuffs.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveCuffs.AppearanceDisabled.Options.UseFont = True
        Me.lstSleeveCuffs.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstSleeveCuffs.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveCuffs.AppearanceHighlight.Options.UseBackColor = True
        Me.lstSleeveCuffs.AppearanceHighlight.Options.UseFont = True
        Me.lstSleeveCuffs.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstSleeveCuffs.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveCuffs.AppearanceSelected.Options.UseBackColor = True
        Me.lstSleeveCuffs.AppearanceSelected.Options.UseFont = True
        Me.lstSleeveCuffs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSleeveCuffs.ImageList = Me.imgStyles
        Me.lstSleeveCuffs.Location = New System.Drawing.Point(2, 23)
        Me.lstSleeveCuffs.Name = "lstSleeveCuffs"
        Me.lstSleeveCuffs.Size = New System.Drawing.Size(146, 497)
        Me.lstSleeveCuffs.TabIndex = 361
        '
        'GroupControl48
        '
        Me.GroupControl48.Appearance.Options.UseFont = True
        Me.GroupControl48.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl48.AppearanceCaption.Options.UseFont = True
        Me.GroupControl48.Controls.Add(Me.lstSleeveStyles)
        Me.GroupControl48.Location = New System.Drawing.Point(15, 13)
        Me.GroupControl48.Name = "GroupControl48"
        Me.GroupControl48.Size = New System.Drawing.Size(175, 668)
        Me.GroupControl48.TabIndex = 365
        Me.GroupControl48.Text = "Sleeve Style"
        '
        'lstSleeveStyles
        '
        Me.lstSleeveStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstSleeveStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSleeveStyles.Appearance.Options.UseBackColor = True
        Me.lstSleeveStyles.Appearance.Options.UseFont = True
        Me.lstSleeveStyles.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveStyles.AppearanceDisabled.Options.UseFont = True
        Me.lstSleeveStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstSleeveStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstSleeveStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstSleeveStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstSleeveStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstSleeveStyles.AppearanceSelected.Options.UseFont = True
        Me.lstSleeveStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSleeveStyles.ImageList = Me.imgStyles
        Me.lstSleeveStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstSleeveStyles.Name = "lstSleeveStyles"
        Me.lstSleeveStyles.Size = New System.Drawing.Size(171, 643)
        Me.lstSleeveStyles.TabIndex = 361
        '
        'grpSlvCap
        '
        Me.grpSlvCap.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvCap.Appearance.Options.UseBackColor = True
        Me.grpSlvCap.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvCap.AppearanceCaption.Options.UseFont = True
        Me.grpSlvCap.Controls.Add(Me.XtraScrollableControl25)
        Me.grpSlvCap.Location = New System.Drawing.Point(664, 351)
        Me.grpSlvCap.Name = "grpSlvCap"
        Me.grpSlvCap.Size = New System.Drawing.Size(215, 184)
        Me.grpSlvCap.TabIndex = 26
        Me.grpSlvCap.Text = "Cap Settings"
        '
        'XtraScrollableControl25
        '
        Me.XtraScrollableControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl25.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl25.Controls.Add(Me.cmdCapReset)
        Me.XtraScrollableControl25.Controls.Add(Me.cmdCapUp)
        Me.XtraScrollableControl25.Controls.Add(Me.cmdCapDown)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl14)
        Me.XtraScrollableControl25.Controls.Add(Me.lblCapEase)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl13)
        Me.XtraScrollableControl25.Controls.Add(Me.cmbSleeveGathers)
        Me.XtraScrollableControl25.Controls.Add(Me.cmbSleeveCapHeight)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl25.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl25.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl25.Name = "XtraScrollableControl25"
        Me.XtraScrollableControl25.Size = New System.Drawing.Size(211, 159)
        Me.XtraScrollableControl25.TabIndex = 0
        '
        'cmdCapReset
        '
        Me.cmdCapReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapReset.Appearance.Options.UseFont = True
        Me.cmdCapReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapReset.ImageOptions.Image = CType(resources.GetObject("cmdCapReset.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapReset.Location = New System.Drawing.Point(149, 5)
        Me.cmdCapReset.Name = "cmdCapReset"
        Me.cmdCapReset.Size = New System.Drawing.Size(32, 32)
        Me.cmdCapReset.TabIndex = 41
        '
        'cmdCapUp
        '
        Me.cmdCapUp.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapUp.Appearance.Options.UseFont = True
        Me.cmdCapUp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapUp.ImageOptions.Image = CType(resources.GetObject("cmdCapUp.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapUp.Location = New System.Drawing.Point(111, 55)
        Me.cmdCapUp.Name = "cmdCapUp"
        Me.cmdCapUp.Size = New System.Drawing.Size(29, 25)
        Me.cmdCapUp.TabIndex = 40
        '
        'cmdCapDown
        '
        Me.cmdCapDown.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapDown.Appearance.Options.UseFont = True
        Me.cmdCapDown.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapDown.ImageOptions.Image = CType(resources.GetObject("cmdCapDown.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapDown.Location = New System.Drawing.Point(79, 55)
        Me.cmdCapDown.Name = "cmdCapDown"
        Me.cmdCapDown.Size = New System.Drawing.Size(29, 25)
        Me.cmdCapDown.TabIndex = 39
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(42, 85)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(122, 2)
        Me.LabelControl14.TabIndex = 38
        '
        'lblCapEase
        '
        Me.lblCapEase.BackColor = System.Drawing.Color.FloralWhite
        Me.lblCapEase.CharacterOnly = False
        Me.lblCapEase.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblCapEase.EnterKey = False
        Me.lblCapEase.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapEase.Location = New System.Drawing.Point(86, 13)
        Me.lblCapEase.Mandatory = False
        Me.lblCapEase.MandatoryColor = System.Drawing.Color.Empty
        Me.lblCapEase.Name = "lblCapEase"
        Me.lblCapEase.NumericOnly = True
        Me.lblCapEase.ReadOnly = True
        Me.lblCapEase.ReplaceApostrophe = False
        Me.lblCapEase.ReplaceChar = False
        Me.lblCapEase.ReplacePeriod = False
        Me.lblCapEase.SelectAllText = False
        Me.lblCapEase.Size = New System.Drawing.Size(55, 24)
        Me.lblCapEase.TabIndex = 37
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(17, 17)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl13.TabIndex = 36
        Me.LabelControl13.Text = "Cap Ease:"
        '
        'cmbSleeveGathers
        '
        Me.cmbSleeveGathers.Enabled = False
        Me.cmbSleeveGathers.Location = New System.Drawing.Point(126, 125)
        Me.cmbSleeveGathers.Name = "cmbSleeveGathers"
        Me.cmbSleeveGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveGathers.Properties.DropDownRows = 15
        Me.cmbSleeveGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveGathers.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveGathers.TabIndex = 35
        '
        'cmbSleeveCapHeight
        '
        Me.cmbSleeveCapHeight.Enabled = False
        Me.cmbSleeveCapHeight.Location = New System.Drawing.Point(126, 99)
        Me.cmbSleeveCapHeight.Name = "cmbSleeveCapHeight"
        Me.cmbSleeveCapHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveCapHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCapHeight.Properties.DropDownRows = 15
        Me.cmbSleeveCapHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCapHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCapHeight.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveCapHeight.TabIndex = 34
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(18, 128)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl11.TabIndex = 29
        Me.LabelControl11.Text = "Gather Ratio:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(18, 102)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "Cap Height:"
        '
        'grpSlvSettings
        '
        Me.grpSlvSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvSettings.Appearance.Options.UseBackColor = True
        Me.grpSlvSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSlvSettings.Controls.Add(Me.XtraScrollableControl24)
        Me.grpSlvSettings.Location = New System.Drawing.Point(666, 13)
        Me.grpSlvSettings.Name = "grpSlvSettings"
        Me.grpSlvSettings.Size = New System.Drawing.Size(215, 317)
        Me.grpSlvSettings.TabIndex = 24
        Me.grpSlvSettings.Text = "Settings"
        '
        'XtraScrollableControl24
        '
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleevePleatWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveFlare)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowCir)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHemWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHem)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffLength)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl97)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveLength)
        Me.XtraScrollableControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl24.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl24.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl24.Name = "XtraScrollableControl24"
        Me.XtraScrollableControl24.Size = New System.Drawing.Size(211, 292)
        Me.XtraScrollableControl24.TabIndex = 0
        '
        'cmbSleevePleatWidth
        '
        Me.cmbSleevePleatWidth.Enabled = False
        Me.cmbSleevePleatWidth.Location = New System.Drawing.Point(126, 175)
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
        'cmbSleeveFlare
        '
        Me.cmbSleeveFlare.Enabled = False
        Me.cmbSleeveFlare.Location = New System.Drawing.Point(126, 148)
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
        Me.cmbSleeveElbowCir.Location = New System.Drawing.Point(126, 121)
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
        'cmbSleeveElbowDepth
        '
        Me.cmbSleeveElbowDepth.Enabled = False
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(126, 93)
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
        Me.cmbSleeveHemWidth.Location = New System.Drawing.Point(126, 65)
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
        'cmbSleeveHem
        '
        Me.cmbSleeveHem.Enabled = False
        Me.cmbSleeveHem.Location = New System.Drawing.Point(126, 38)
        Me.cmbSleeveHem.Name = "cmbSleeveHem"
        Me.cmbSleeveHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveHem.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveHem.Properties.AppearanceDropDown.Options.UseFont = True
    End Sub

End Class
