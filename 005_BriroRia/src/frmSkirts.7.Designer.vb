Partial Class frmSkirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.cmbFLDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbFLDartLength.TabIndex = 30
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Appearance.Options.UseFont = True
        Me.LabelControl45.Location = New System.Drawing.Point(15, 42)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl45.TabIndex = 26
        Me.LabelControl45.Text = "Back:"
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(14, 12)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl47.TabIndex = 24
        Me.LabelControl47.Text = "Front:"
        '
        'GroupControl7
        '
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.XtraScrollableControl18)
        Me.GroupControl7.Location = New System.Drawing.Point(17, 435)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(205, 107)
        Me.GroupControl7.TabIndex = 32
        Me.GroupControl7.Text = "Dart Position"
        '
        'XtraScrollableControl18
        '
        Me.XtraScrollableControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl18.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl18.Controls.Add(Me.cmbBDartPosition)
        Me.XtraScrollableControl18.Controls.Add(Me.cmbFDartPosition)
        Me.XtraScrollableControl18.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl18.Controls.Add(Me.LabelControl75)
        Me.XtraScrollableControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl18.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl18.Name = "XtraScrollableControl18"
        Me.XtraScrollableControl18.Size = New System.Drawing.Size(201, 82)
        Me.XtraScrollableControl18.TabIndex = 0
        '
        'cmbBDartPosition
        '
        Me.cmbBDartPosition.Location = New System.Drawing.Point(123, 39)
        Me.cmbBDartPosition.Name = "cmbBDartPosition"
        Me.cmbBDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbBDartPosition.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBDartPosition.Properties.DropDownRows = 15
        Me.cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBDartPosition.Size = New System.Drawing.Size(63, 22)
        Me.cmbBDartPosition.TabIndex = 35
        '
        'cmbFDartPosition
        '
        Me.cmbFDartPosition.Location = New System.Drawing.Point(123, 9)
        Me.cmbFDartPosition.Name = "cmbFDartPosition"
        Me.cmbFDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbFDartPosition.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFDartPosition.Properties.DropDownRows = 15
        Me.cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFDartPosition.Size = New System.Drawing.Size(63, 22)
        Me.cmbFDartPosition.TabIndex = 34
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(16, 42)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(96, 16)
        Me.LabelControl7.TabIndex = 29
        Me.LabelControl7.Text = "1st Back Dart:"
        '
        'LabelControl75
        '
        Me.LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl75.Appearance.Options.UseFont = True
        Me.LabelControl75.Location = New System.Drawing.Point(15, 12)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(100, 16)
        Me.LabelControl75.TabIndex = 28
        Me.LabelControl75.Text = "1st Front Dart:"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl49)
        Me.GroupControl2.Location = New System.Drawing.Point(471, 14)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(220, 259)
        Me.GroupControl2.TabIndex = 20
        Me.GroupControl2.Text = "Adjustments"
        '
        'XtraScrollableControl49
        '
        Me.XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl49.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl14)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl13)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl79)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbSsDrop)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbLowWaist)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbCbDrop)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbCfDrop)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl74)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl80)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl86)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl87)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbSsMove)
        Me.XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl49.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl49.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl49.Name = "XtraScrollableControl49"
        Me.XtraScrollableControl49.Size = New System.Drawing.Size(216, 234)
        Me.XtraScrollableControl49.TabIndex = 0
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl14.Location = New System.Drawing.Point(24, 156)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl14.TabIndex = 113
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseBackColor = True
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl13.Location = New System.Drawing.Point(24, 46)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl13.TabIndex = 112
        '
        'cmbHipDepth
        '
        Me.cmbHipDepth.Location = New System.Drawing.Point(134, 196)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbHipDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipDepth.Properties.DropDownRows = 15
        Me.cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbHipDepth.TabIndex = 37
        '
        'LabelControl79
        '
        Me.LabelControl79.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl79.Appearance.Options.UseFont = True
        Me.LabelControl79.Location = New System.Drawing.Point(14, 199)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl79.TabIndex = 36
        Me.LabelControl79.Text = "Hip Depth:"
        '
        'cmbSsDrop
        '
        Me.cmbSsDrop.Location = New System.Drawing.Point(135, 118)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSsDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbSsDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSsDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSsDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsDrop.Properties.DropDownRows = 15
        Me.cmbSsDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSsDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsDrop.Size = New System.Drawing.Size(63, 22)
        Me.cmbSsDrop.TabIndex = 32
        '
        'cmbLowWaist
        '
        Me.cmbLowWaist.Location = New System.Drawing.Point(135, 169)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLowWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbLowWaist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLowWaist.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLowWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLowWaist.Properties.DropDownRows = 15
        Me.cmbLowWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLowWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLowWaist.Size = New System.Drawing.Size(63, 22)
        Me.cmbLowWaist.TabIndex = 31
        '
        'cmbCbDrop
        '
        Me.cmbCbDrop.Location = New System.Drawing.Point(135, 92)
        Me.cmbCbDrop.Name = "cmbCbDrop"
        Me.cmbCbDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCbDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCbDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCbDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCbDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbDrop.Properties.DropDownRows = 15
        Me.cmbCbDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbDrop.Size = New System.Drawing.Size(63, 22)
        Me.cmbCbDrop.TabIndex = 31
        '
        'cmbCfDrop
        '
        Me.cmbCfDrop.Location = New System.Drawing.Point(135, 67)
        Me.cmbCfDrop.Name = "cmbCfDrop"
        Me.cmbCfDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCfDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCfDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCfDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCfDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfDrop.Properties.DropDownRows = 15
        Me.cmbCfDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfDrop.Size = New System.Drawing.Size(63, 22)
        Me.cmbCfDrop.TabIndex = 30
        '
        'LabelControl74
        '
        Me.LabelControl74.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl74.Appearance.Options.UseFont = True
        Me.LabelControl74.Location = New System.Drawing.Point(13, 172)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl74.TabIndex = 25
        Me.LabelControl74.Text = "Skirt Waist:"
        '
        'LabelControl80
        '
        Me.LabelControl80.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl80.Appearance.Options.UseFont = True
        Me.LabelControl80.Location = New System.Drawing.Point(13, 121)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl80.TabIndex = 26
        Me.LabelControl80.Text = "Side/Waist Drop:"
        '
        'LabelControl86
        '
        Me.LabelControl86.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl86.Appearance.Options.UseFont = True
        Me.LabelControl86.Location = New System.Drawing.Point(13, 95)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl86.TabIndex = 25
        Me.LabelControl86.Text = "Cb/Waist Drop:"
        '
        'LabelControl87
        '
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.Location = New System.Drawing.Point(12, 70)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl87.TabIndex = 24
        Me.LabelControl87.Text = "Cf/Waist Drop:"
        '
        'LabelControl88
        '
        Me.LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl88.Appearance.Options.UseFont = True
        Me.LabelControl88.Location = New System.Drawing.Point(11, 14)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(108, 16)
        Me.LabelControl88.TabIndex = 23
        Me.LabelControl88.Text = "Sideseam Move:"
        '
        'cmbSsMove
        '
        Me.cmbSsMove.Location = New System.Drawing.Point(134, 11)
        Me.cmbSsMove.Name = "cmbSsMove"
        Me.cmbSsMove.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSsMove.Properties.Appearance.Options.UseFont = True
        Me.cmbSsMove.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSsMove.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSsMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsMove.Properties.DropDownRows = 15
        Me.cmbSsMove.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSsMove.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsMove.Size = New System.Drawing.Size(63, 22)
        Me.cmbSsMove.TabIndex = 22
        '
        'GroupControl47
        '
        Me.GroupControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl47.Appearance.Options.UseBackColor = True
        Me.GroupControl47.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl47.AppearanceCaption.Options.UseFont = True
        Me.GroupControl47.Controls.Add(Me.XtraScrollableControl46)
        Me.GroupControl47.Location = New System.Drawing.Point(17, 247)
        Me.GroupControl47.Name = "GroupControl47"
        Me.GroupControl47.Size = New System.Drawing.Size(205, 65)
        Me.GroupControl47.TabIndex = 14
        Me.GroupControl47.Text = "Yoke Depth"
        '
        'XtraScrollableControl46
        '
        Me.XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl46.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl56)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbLYokeDepth)
        Me.XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl46.Name = "XtraScrollableControl46"
        Me.XtraScrollableControl46.Size = New System.Drawing.Size(201, 40)
        Me.XtraScrollableControl46.TabIndex = 0
        '
        'LabelControl56
        '
        Me.LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl56.Appearance.Options.UseFont = True
        Me.LabelControl56.Location = New System.Drawing.Point(14, 9)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl56.TabIndex = 23
        Me.LabelControl56.Text = "Yoke Depth:"
        '
        'cmbLYokeDepth
        '
        Me.cmbLYokeDepth.Enabled = False
        Me.cmbLYokeDepth.Location = New System.Drawing.Point(123, 6)
        Me.cmbLYokeDepth.Name = "cmbLYokeDepth"
        Me.cmbLYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbLYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLYokeDepth.Properties.DropDownRows = 15
        Me.cmbLYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLYokeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbLYokeDepth.TabIndex = 22
        '
        'GroupControl44
        '
        Me.GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl44.Appearance.Options.UseBackColor = True
        Me.GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl44.AppearanceCaption.Options.UseFont = True
        Me.GroupControl44.Controls.Add(Me.XtraScrollableControl43)
        Me.GroupControl44.Location = New System.Drawing.Point(17, 141)
        Me.GroupControl44.Name = "GroupControl44"
        Me.GroupControl44.Size = New System.Drawing.Size(205, 93)
        Me.GroupControl44.TabIndex = 13
        Me.GroupControl44.Text = "Ease Settings"
        '
        'XtraScrollableControl43
        '
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.cmbHipEase)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbWaistEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl68)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl69)
        Me.XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl43.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl43.Name = "XtraScrollableControl43"
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(201, 68)
        Me.XtraScrollableControl43.TabIndex = 0
        '
        'cmbHipEase
        '
        Me.cmbHipEase.Location = New System.Drawing.Point(117, 35)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipEase.Properties.Appearance.Options.UseFont = True
        Me.cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipEase.Properties.DropDownRows = 15
        Me.cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbHipEase.TabIndex = 31
        '
        'cmbWaistEase
        '
        Me.cmbWaistEase.Location = New System.Drawing.Point(117, 6)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWaistEase.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistEase.Properties.DropDownRows = 15
        Me.cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistEase.Size = New System.Drawing.Size(63, 22)
        Me.cmbWaistEase.TabIndex = 30
        '
        'LabelControl68
        '
        Me.LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl68.Appearance.Options.UseFont = True
        Me.LabelControl68.Location = New System.Drawing.Point(15, 38)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(62, 16)
        Me.LabelControl68.TabIndex = 25
        Me.LabelControl68.Text = "Hip Ease:"
        '
        'LabelControl69
        '
        Me.LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl69.Appearance.Options.UseFont = True
        Me.LabelControl69.Location = New System.Drawing.Point(14, 9)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl69.TabIndex = 24
        Me.LabelControl69.Text = "Waist Ease:"
        '
        'GroupControl43
        '
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl43.Location = New System.Drawing.Point(19, 12)
        Me.GroupControl43.Name = "GroupControl43"
        Me.GroupControl43.Size = New System.Drawing.Size(203, 120)
        Me.GroupControl43.TabIndex = 12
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
        Me.XtraScrollableControl42.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl42.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl42.Name = "XtraScrollableControl42"
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(199, 95)
        Me.XtraScrollableControl42.TabIndex = 0
        '
        'cmbHem
        '
        Me.cmbHem.Location = New System.Drawing.Point(117, 63)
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
        '
        'cmbFacings
        '
        Me.cmbFacings.Location = New System.Drawing.Point(117, 35)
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
        '
        'LabelControl65
        '
        Me.LabelControl65.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl65.Appearance.Options.UseFont = True
        Me.LabelControl65.Location = New System.Drawing.Point(14, 67)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl65.TabIndex = 25
        Me.LabelControl65.Text = "Hems:"
        '
        'LabelControl66
        '
        Me.LabelControl66.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl66.Appearance.Options.UseFont = True
        Me.LabelControl66.Location = New System.Drawing.Point(13, 39)
        Me.LabelControl66.Name = "LabelControl66"
        Me.LabelControl66.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl66.TabIndex = 24
        Me.LabelControl66.Text = "Facings:"
        '
        'LabelControl67
        '
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(13, 10)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(49, 16)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        '
        'cmbSeams
        '
        Me.cmbSeams.Location = New System.Drawing.Point(117, 6)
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
        '
        'GroupControl46
        '
        Me.GroupControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl46.Appearance.Options.UseBackColor = True
        Me.GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl46.AppearanceCaption.Options.UseFont = True
        Me.GroupControl46.Controls.Add(Me.XtraScrollableControl45)
        Me.GroupControl46.Location = New System.Drawing.Point(239, 12)
        Me.GroupControl46.Name = "GroupControl46"
        Me.GroupControl46.Size = New System.Drawing.Size(212, 530)
        Me.GroupControl46.TabIndex = 11
        Me.GroupControl46.Text = "Settings"
        '
        'XtraScrollableControl45
        '
        Me.XtraScrollableControl45.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl45.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl45.Controls.Add(Me.cmbZipperType)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl83)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbKickPleat)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbSkirtGathers)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbNumPleats)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbFlare)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbWaistband)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbPleatWidth)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl60)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbSkirtLength)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbFlareDepth)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbCfExtension)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl63)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbButton)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbCbExtension)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl78)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl61)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl42)
        Me.XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl45.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl45.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl45.Name = "XtraScrollableControl45"
        Me.XtraScrollableControl45.Size = New System.Drawing.Size(208, 505)
        Me.XtraScrollableControl45.TabIndex = 0
        '
        'cmbZipperType
        '
        Me.cmbZipperType.EditValue = "Centered"
        Me.cmbZipperType.Location = New System.Drawing.Point(32, 373)
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.cmbZipperType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZipperType.Properties.Appearance.Options.UseFont = True
        Me.cmbZipperType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbZipperType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbZipperType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZipperType.Properties.DropDownRows = 15
        Me.cmbZipperType.Properties.Items.AddRange(New Object() {"Centered", "Lapped", "Invisible", "Separating"})
        Me.cmbZipperType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbZipperType.Size = New System.Drawing.Size(164, 22)
        Me.cmbZipperType.TabIndex = 150
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl12.Location = New System.Drawing.Point(19, 412)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl12.TabIndex = 115
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(17, 344)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl1.TabIndex = 149
        Me.LabelControl1.Text = "Zipper Type:"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl11.Location = New System.Drawing.Point(19, 291)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl11.TabIndex = 114
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl10.Location = New System.Drawing.Point(19, 184)
        Me.LabelControl10.Name = "LabelControl10"
    End Sub
End Class
