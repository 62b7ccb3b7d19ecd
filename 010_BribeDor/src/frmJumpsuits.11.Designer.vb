Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl61)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl81)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl82)
        Me.XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl45.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl45.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl45.Name = "XtraScrollableControl45"
        Me.XtraScrollableControl45.Size = New System.Drawing.Size(219, 305)
        Me.XtraScrollableControl45.TabIndex = 0
        '
        'cmbZipperType
        '
        Me.cmbZipperType.EditValue = "Centered"
        Me.cmbZipperType.Location = New System.Drawing.Point(44, 265)
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.cmbZipperType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZipperType.Properties.Appearance.Options.UseFont = True
        Me.cmbZipperType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbZipperType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbZipperType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZipperType.Properties.DropDownRows = 15
        Me.cmbZipperType.Properties.Items.AddRange(New Object() {"Centered", "Lapped", "Invisible", "Separating"})
        Me.cmbZipperType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbZipperType.Size = New System.Drawing.Size(160, 22)
        Me.cmbZipperType.TabIndex = 150
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(18, 236)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl27.TabIndex = 149
        Me.LabelControl27.Text = "Zipper Type:"
        '
        'LabelControl87
        '
        Me.LabelControl87.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseBackColor = True
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl87.Location = New System.Drawing.Point(29, 180)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl87.TabIndex = 112
        '
        'cmbCrotchWidth
        '
        Me.cmbCrotchWidth.Enabled = False
        Me.cmbCrotchWidth.Location = New System.Drawing.Point(141, 142)
        Me.cmbCrotchWidth.Name = "cmbCrotchWidth"
        Me.cmbCrotchWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCrotchWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCrotchWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCrotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCrotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchWidth.Properties.DropDownRows = 15
        Me.cmbCrotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCrotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCrotchWidth.TabIndex = 138
        '
        'LabelControl103
        '
        Me.LabelControl103.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl103.Appearance.Options.UseFont = True
        Me.LabelControl103.Location = New System.Drawing.Point(19, 145)
        Me.LabelControl103.Name = "LabelControl103"
        Me.LabelControl103.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl103.TabIndex = 137
        Me.LabelControl103.Text = "Crotch Width:"
        '
        'cmbShoulderPoint
        '
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(141, 89)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderPoint.Properties.DropDownRows = 15
        Me.cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbShoulderPoint.TabIndex = 140
        '
        'LabelControl104
        '
        Me.LabelControl104.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl104.Appearance.Options.UseFont = True
        Me.LabelControl104.Location = New System.Drawing.Point(17, 92)
        Me.LabelControl104.Name = "LabelControl104"
        Me.LabelControl104.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl104.TabIndex = 139
        Me.LabelControl104.Text = "Shoulder Point:"
        '
        'LabelControl85
        '
        Me.LabelControl85.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl85.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl85.Appearance.Options.UseBackColor = True
        Me.LabelControl85.Appearance.Options.UseFont = True
        Me.LabelControl85.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl85.Location = New System.Drawing.Point(29, 125)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl85.TabIndex = 111
        '
        'cmbShoulderLength
        '
        Me.cmbShoulderLength.Location = New System.Drawing.Point(141, 63)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderLength.Properties.DropDownRows = 15
        Me.cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbShoulderLength.TabIndex = 33
        '
        'cmbShoulderHeight
        '
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(141, 37)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.DropDownRows = 15
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbShoulderHeight.TabIndex = 32
        '
        'cmbButton
        '
        Me.cmbButton.Location = New System.Drawing.Point(141, 198)
        Me.cmbButton.Name = "cmbButton"
        Me.cmbButton.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbButton.Properties.Appearance.Options.UseFont = True
        Me.cmbButton.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbButton.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbButton.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbButton.Properties.DropDownRows = 15
        Me.cmbButton.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbButton.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbButton.Size = New System.Drawing.Size(63, 22)
        Me.cmbButton.TabIndex = 31
        '
        'cmbArmhole
        '
        Me.cmbArmhole.Location = New System.Drawing.Point(141, 11)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbArmhole.Properties.Appearance.Options.UseFont = True
        Me.cmbArmhole.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbArmhole.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbArmhole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbArmhole.Properties.DropDownRows = 15
        Me.cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbArmhole.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbArmhole.Size = New System.Drawing.Size(63, 22)
        Me.cmbArmhole.TabIndex = 31
        '
        'LabelControl80
        '
        Me.LabelControl80.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl80.Appearance.Options.UseFont = True
        Me.LabelControl80.Location = New System.Drawing.Point(17, 66)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(113, 16)
        Me.LabelControl80.TabIndex = 27
        Me.LabelControl80.Text = "Shoulder Length:"
        '
        'LabelControl61
        '
        Me.LabelControl61.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl61.Appearance.Options.UseFont = True
        Me.LabelControl61.Location = New System.Drawing.Point(17, 201)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl61.TabIndex = 25
        Me.LabelControl61.Text = "Button Size:"
        '
        'LabelControl81
        '
        Me.LabelControl81.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl81.Appearance.Options.UseFont = True
        Me.LabelControl81.Location = New System.Drawing.Point(17, 40)
        Me.LabelControl81.Name = "LabelControl81"
        Me.LabelControl81.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl81.TabIndex = 26
        Me.LabelControl81.Text = "Shoulder Height:"
        '
        'LabelControl82
        '
        Me.LabelControl82.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl82.Appearance.Options.UseFont = True
        Me.LabelControl82.Location = New System.Drawing.Point(17, 14)
        Me.LabelControl82.Name = "LabelControl82"
        Me.LabelControl82.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl82.TabIndex = 25
        Me.LabelControl82.Text = "Armhole Depth:"
        '
        'GroupControl42
        '
        Me.GroupControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl42.Appearance.Options.UseBackColor = True
        Me.GroupControl42.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl42.AppearanceCaption.Options.UseFont = True
        Me.GroupControl42.Controls.Add(Me.XtraScrollableControl41)
        Me.GroupControl42.Location = New System.Drawing.Point(17, 322)
        Me.GroupControl42.Name = "GroupControl42"
        Me.GroupControl42.Size = New System.Drawing.Size(225, 181)
        Me.GroupControl42.TabIndex = 11
        Me.GroupControl42.Text = "Neckline Settings"
        '
        'XtraScrollableControl41
        '
        Me.XtraScrollableControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl41.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl41.Controls.Add(Me.cmbNeckSplit)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl33)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbNeckPoint)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbNeckWidth)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbBNeckDepth)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl57)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl58)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl59)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl60)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbFNeckDepth)
        Me.XtraScrollableControl41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl41.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl41.Name = "XtraScrollableControl41"
        Me.XtraScrollableControl41.Size = New System.Drawing.Size(221, 156)
        Me.XtraScrollableControl41.TabIndex = 0
        '
        'cmbNeckSplit
        '
        Me.cmbNeckSplit.Location = New System.Drawing.Point(141, 114)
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
        Me.cmbNeckSplit.TabIndex = 136
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Location = New System.Drawing.Point(9, 117)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(72, 16)
        Me.LabelControl33.TabIndex = 135
        Me.LabelControl33.Text = "Neck Split:"
        '
        'cmbNeckPoint
        '
        Me.cmbNeckPoint.Location = New System.Drawing.Point(141, 88)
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
        '
        'cmbNeckWidth
        '
        Me.cmbNeckWidth.Location = New System.Drawing.Point(141, 62)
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
        '
        'cmbBNeckDepth
        '
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(141, 37)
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
        '
        'LabelControl57
        '
        Me.LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl57.Appearance.Options.UseFont = True
        Me.LabelControl57.Location = New System.Drawing.Point(9, 91)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl57.TabIndex = 26
        Me.LabelControl57.Text = "Neck Point:"
        '
        'LabelControl58
        '
        Me.LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl58.Appearance.Options.UseFont = True
        Me.LabelControl58.Location = New System.Drawing.Point(9, 65)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl58.TabIndex = 25
        Me.LabelControl58.Text = "Neck Width:"
        '
        'LabelControl59
        '
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl59.Appearance.Options.UseFont = True
        Me.LabelControl59.Location = New System.Drawing.Point(8, 40)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(118, 16)
        Me.LabelControl59.TabIndex = 24
        Me.LabelControl59.Text = "Back Neck Depth:"
        '
        'LabelControl60
        '
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl60.Appearance.Options.UseFont = True
        Me.LabelControl60.Location = New System.Drawing.Point(8, 14)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(122, 16)
        Me.LabelControl60.TabIndex = 23
        Me.LabelControl60.Text = "Front Neck Depth:"
        '
        'cmbFNeckDepth
        '
        Me.cmbFNeckDepth.EditValue = ""
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(141, 11)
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
        '
        'ToolTipController1
        '
        Me.ToolTipController1.Appearance.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolTipController1.Appearance.Options.UseFont = True
        Me.ToolTipController1.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.RightCenter
        Me.ToolTipController1.ToolTipStyle = DevExpress.Utils.ToolTipStyle.Office2003
        Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl2.Controls.Add(Me.tabPatterns)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(1502, 787)
        Me.XtraScrollableControl2.TabIndex = 5
        '
        'frmJumpsuits
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1502, 836)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmJumpsuits.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmJumpsuits"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jumpsuits"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPatterns.ResumeLayout(False)
        Me.tabPatt.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDefaults.ResumeLayout(False)
        Me.tabDimensions.ResumeLayout(False)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        CType(Me.GroupControl26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl26.ResumeLayout(False)
        CType(Me.lstFNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl24.ResumeLayout(False)
        CType(Me.lstMainStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBodLength1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBodLength0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShoulderPlacket.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.XtraScrollableControl11.ResumeLayout(False)
        CType(Me.optBClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBNeck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBNeck.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.optBNeck5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBNeck4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBNeck3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBNeck2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBNeck1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        CType(Me.optLeotardLegCut4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLeotardLegCut3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLeotardLegCut2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLeotardLegCut1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUClosure.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.optClosure4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl18.ResumeLayout(False)
        Me.XtraScrollableControl64.ResumeLayout(False)
        CType(Me.optWaistFit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaistFit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaistFit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.XtraScrollableControl22.ResumeLayout(False)
        CType(Me.optYokeSeam5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeSeam4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBYoke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFYoke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeStyle4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeStyle3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeSeam3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeSeam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeSeam1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl55.ResumeLayout(False)
        CType(Me.chkBKickPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFKickPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPleats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPleats.ResumeLayout(False)
        Me.XtraScrollableControl54.ResumeLayout(False)
        CType(Me.chkCbBoxPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCfBoxPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDarts.ResumeLayout(False)
        CType(Me.optBDarts9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUFDarts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUFDarts.ResumeLayout(False)
        Me.XtraScrollableControl8.ResumeLayout(False)
        CType(Me.optFDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUBDarts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUBDarts.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        CType(Me.optBDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl17.ResumeLayout(False)
        Me.XtraScrollableControl16.ResumeLayout(False)
        CType(Me.optBTorsoDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBTorsoDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBTorsoDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl19.ResumeLayout(False)
        Me.XtraScrollableControl62.ResumeLayout(False)
        CType(Me.optFTorsoDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFTorsoDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFTorsoDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl37.ResumeLayout(False)
        Me.XtraScrollableControl36.ResumeLayout(False)
        Me.XtraScrollableControl36.PerformLayout()
        CType(Me.cmbShoulderDartPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBTorsoDartPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFTorsoDartPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDartWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl36.ResumeLayout(False)
        Me.XtraScrollableControl35.ResumeLayout(False)
        Me.XtraScrollableControl35.PerformLayout()
        CType(Me.cmbBShoulderDartLen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSleeve.ResumeLayout(False)
        CType(Me.GroupControl28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl28.ResumeLayout(False)
        CType(Me.lstSleeveCuffs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl27.ResumeLayout(False)
        CType(Me.lstSleeveStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvHemShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvHemShape.ResumeLayout(False)
        Me.XtraScrollableControl18.ResumeLayout(False)
        CType(Me.optSleeveHemShape4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvUnderarm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvUnderarm.ResumeLayout(False)
        Me.XtraScrollableControl14.ResumeLayout(False)
        CType(Me.chkSleeveGusset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvPlacket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvPlacket.ResumeLayout(False)
        Me.XtraScrollableControl23.ResumeLayout(False)
        CType(Me.optPlacket3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlacket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlacket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlacket0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvLength.ResumeLayout(False)
        Me.XtraScrollableControl19.ResumeLayout(False)
        CType(Me.chkDetachable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvCap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvCap.ResumeLayout(False)
        Me.XtraScrollableControl25.ResumeLayout(False)
        Me.XtraScrollableControl25.PerformLayout()
        CType(Me.cmbSleeveCapHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvSettings.ResumeLayout(False)
        Me.XtraScrollableControl24.ResumeLayout(False)
        Me.XtraScrollableControl24.PerformLayout()
        CType(Me.cmbSleevePleatWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveHemWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCuffWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveHemCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCuffLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCollar.ResumeLayout(False)
        CType(Me.GroupControl29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl29.ResumeLayout(False)
        CType(Me.lstCollarStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarSettings.ResumeLayout(False)
        Me.XtraScrollableControl30.ResumeLayout(False)
        Me.XtraScrollableControl30.PerformLayout()
        CType(Me.cmbCollarBandHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPeakDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollarBandWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotchPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCollarBand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLapelAngle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLapelWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotchAngle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotchDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollarSpread.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollarPoints.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotchWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        Me.XtraScrollableControl56.ResumeLayout(False)
        CType(Me.optLapelShape2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLapelShape1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl23.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        CType(Me.optLapel3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLapel2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLapel1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarStyle.ResumeLayout(False)
        Me.XtraScrollableControl31.ResumeLayout(False)
        CType(Me.optCollarLine1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCollarLine2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarRoll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarRoll.ResumeLayout(False)
        Me.XtraScrollableControl29.ResumeLayout(False)
        CType(Me.optRollType4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRollType3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRollType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRollType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarShawlNotch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarShawlNotch.ResumeLayout(False)
        Me.XtraScrollableControl26.ResumeLayout(False)
        CType(Me.optShawlNotchType3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optShawlNotchType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optShawlNotchType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarNotch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarNotch.ResumeLayout(False)
        Me.XtraScrollableControl27.ResumeLayout(False)
        CType(Me.optNotchType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNotchType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPocket.ResumeLayout(False)
        CType(Me.optLPocket9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.XtraScrollableControl33.ResumeLayout(False)
        Me.XtraScrollableControl33.PerformLayout()
        CType(Me.cmbPktWidth1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktWidth2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket8.Properties, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
