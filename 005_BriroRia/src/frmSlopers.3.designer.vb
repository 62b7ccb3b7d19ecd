Partial Class frmSlopers
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        LabelControl92.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl92.Appearance.Options.UseFont = True
        LabelControl92.Location = New Point(11, 36)
        LabelControl92.Name = "LabelControl92"
        LabelControl92.Size = New Size(41, 16)
        LabelControl92.TabIndex = 31
        LabelControl92.Text = "Front:"
        '
        'LabelControl93
        '
        LabelControl93.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl93.Appearance.Options.UseFont = True
        LabelControl93.Location = New Point(11, 61)
        LabelControl93.Name = "LabelControl93"
        LabelControl93.Size = New Size(37, 16)
        LabelControl93.TabIndex = 30
        LabelControl93.Text = "Back:"
        '
        'seBArmUpDown
        '
        seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBArmUpDown.Location = New Point(60, 59)
        seBArmUpDown.Name = "seBArmUpDown"
        seBArmUpDown.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seBArmUpDown.Properties.Appearance.Options.UseFont = True
        seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmUpDown.Size = New Size(55, 22)
        seBArmUpDown.TabIndex = 132
        '
        'seFArmUpDown
        '
        seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFArmUpDown.Location = New Point(60, 31)
        seFArmUpDown.Name = "seFArmUpDown"
        seFArmUpDown.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seFArmUpDown.Properties.Appearance.Options.UseFont = True
        seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmUpDown.Size = New Size(55, 22)
        seFArmUpDown.TabIndex = 132
        '
        'cmbShoulderPoint
        '
        cmbShoulderPoint.Location = New Point(55, 572)
        cmbShoulderPoint.Name = "cmbShoulderPoint"
        cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderPoint.Size = New Size(63, 20)
        cmbShoulderPoint.TabIndex = 133
        cmbShoulderPoint.Visible = False
        '
        'GroupControl3
        '
        GroupControl3.Appearance.BackColor = Color.White
        GroupControl3.Appearance.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl3.Appearance.Options.UseBackColor = True
        GroupControl3.Appearance.Options.UseFont = True
        GroupControl3.AppearanceCaption.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl3.AppearanceCaption.Options.UseFont = True
        GroupControl3.Controls.Add(XtraScrollableControl3)
        GroupControl3.Location = New Point(240, 394)
        GroupControl3.Name = "GroupControl3"
        GroupControl3.Size = New Size(213, 93)
        GroupControl3.TabIndex = 24
        GroupControl3.Text = "Skirt/Pant Dart Pos."
        '
        'XtraScrollableControl3
        '
        XtraScrollableControl3.Appearance.BackColor = Color.White
        XtraScrollableControl3.Appearance.Options.UseBackColor = True
        XtraScrollableControl3.Controls.Add(cmbBDartPosition)
        XtraScrollableControl3.Controls.Add(cmbFDartPosition)
        XtraScrollableControl3.Controls.Add(LabelControl3)
        XtraScrollableControl3.Controls.Add(LabelControl4)
        XtraScrollableControl3.Dock = DockStyle.Fill
        XtraScrollableControl3.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl3.Location = New Point(2, 23)
        XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl3.Name = "XtraScrollableControl3"
        XtraScrollableControl3.Size = New Size(209, 68)
        XtraScrollableControl3.TabIndex = 0
        '
        'cmbBDartPosition
        '
        cmbBDartPosition.Enabled = False
        cmbBDartPosition.Location = New Point(133, 36)
        cmbBDartPosition.Name = "cmbBDartPosition"
        cmbBDartPosition.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        cmbBDartPosition.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbBDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBDartPosition.Properties.DropDownRows = 15
        cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBDartPosition.Size = New Size(63, 22)
        cmbBDartPosition.TabIndex = 35
        '
        'cmbFDartPosition
        '
        cmbFDartPosition.Enabled = False
        cmbFDartPosition.Location = New Point(133, 7)
        cmbFDartPosition.Name = "cmbFDartPosition"
        cmbFDartPosition.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        cmbFDartPosition.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbFDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFDartPosition.Properties.DropDownRows = 15
        cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFDartPosition.Size = New Size(63, 22)
        cmbFDartPosition.TabIndex = 34
        '
        'LabelControl3
        '
        LabelControl3.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl3.Appearance.Options.UseFont = True
        LabelControl3.Location = New Point(9, 41)
        LabelControl3.Name = "LabelControl3"
        LabelControl3.Size = New Size(90, 16)
        LabelControl3.TabIndex = 29
        LabelControl3.Text = "1st Back Dart"
        '
        'LabelControl4
        '
        LabelControl4.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl4.Appearance.Options.UseFont = True
        LabelControl4.Location = New Point(9, 12)
        LabelControl4.Name = "LabelControl4"
        LabelControl4.Size = New Size(94, 16)
        LabelControl4.TabIndex = 28
        LabelControl4.Text = "1st Front Dart"
        '
        'GroupControl42
        '
        GroupControl42.Appearance.BackColor = Color.White
        GroupControl42.Appearance.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl42.Appearance.Options.UseBackColor = True
        GroupControl42.Appearance.Options.UseFont = True
        GroupControl42.AppearanceCaption.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl42.AppearanceCaption.Options.UseFont = True
        GroupControl42.Controls.Add(XtraScrollableControl41)
        GroupControl42.Location = New Point(470, 19)
        GroupControl42.Name = "GroupControl42"
        GroupControl42.Size = New Size(224, 167)
        GroupControl42.TabIndex = 23
        GroupControl42.Text = "Neckline Settings"
        '
        'XtraScrollableControl41
        '
        XtraScrollableControl41.Appearance.BackColor = Color.White
        XtraScrollableControl41.Appearance.Options.UseBackColor = True
        XtraScrollableControl41.Controls.Add(cmbNeckPoint)
        XtraScrollableControl41.Controls.Add(cmbNeckWidth)
        XtraScrollableControl41.Controls.Add(cmbBNeckDepth)
        XtraScrollableControl41.Controls.Add(LabelControl57)
        XtraScrollableControl41.Controls.Add(LabelControl58)
        XtraScrollableControl41.Controls.Add(LabelControl59)
        XtraScrollableControl41.Controls.Add(LabelControl60)
        XtraScrollableControl41.Controls.Add(cmbFNeckDepth)
        XtraScrollableControl41.Dock = DockStyle.Fill
        XtraScrollableControl41.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl41.Location = New Point(2, 23)
        XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl41.Name = "XtraScrollableControl41"
        XtraScrollableControl41.Size = New Size(220, 142)
        XtraScrollableControl41.TabIndex = 0
        '
        'cmbNeckPoint
        '
        cmbNeckPoint.Location = New Point(143, 101)
        cmbNeckPoint.Name = "cmbNeckPoint"
        cmbNeckPoint.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        cmbNeckPoint.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbNeckPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckPoint.Properties.DropDownRows = 15
        cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNeckPoint.Size = New Size(63, 22)
        cmbNeckPoint.TabIndex = 32
        '
        'cmbNeckWidth
        '
        cmbNeckWidth.Location = New Point(143, 71)
        cmbNeckWidth.Name = "cmbNeckWidth"
        cmbNeckWidth.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        cmbNeckWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbNeckWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckWidth.Properties.DropDownRows = 15
        cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNeckWidth.Size = New Size(63, 22)
        cmbNeckWidth.TabIndex = 31
        '
        'cmbBNeckDepth
        '
        cmbBNeckDepth.Location = New Point(143, 42)
        cmbBNeckDepth.Name = "cmbBNeckDepth"
        cmbBNeckDepth.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbBNeckDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbBNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBNeckDepth.Properties.DropDownRows = 15
        cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBNeckDepth.Size = New Size(63, 22)
        cmbBNeckDepth.TabIndex = 30
        '
        'LabelControl57
        '
        LabelControl57.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl57.Appearance.Options.UseFont = True
        LabelControl57.Location = New Point(13, 104)
        LabelControl57.Name = "LabelControl57"
        LabelControl57.Size = New Size(76, 16)
        LabelControl57.TabIndex = 26
        LabelControl57.Text = "Neck Point:"
        '
        'LabelControl58
        '
        LabelControl58.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl58.Appearance.Options.UseFont = True
        LabelControl58.Location = New Point(13, 74)
        LabelControl58.Name = "LabelControl58"
        LabelControl58.Size = New Size(81, 16)
        LabelControl58.TabIndex = 25
        LabelControl58.Text = "Neck Width:"
        '
        'LabelControl59
        '
        LabelControl59.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl59.Appearance.Options.UseFont = True
        LabelControl59.Location = New Point(12, 45)
        LabelControl59.Name = "LabelControl59"
        LabelControl59.Size = New Size(118, 16)
        LabelControl59.TabIndex = 24
        LabelControl59.Text = "Back Neck Depth:"
        '
        'LabelControl60
        '
        LabelControl60.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl60.Appearance.Options.UseFont = True
        LabelControl60.Location = New Point(12, 15)
        LabelControl60.Name = "LabelControl60"
        LabelControl60.Size = New Size(122, 16)
        LabelControl60.TabIndex = 23
        LabelControl60.Text = "Front Neck Depth:"
        '
        'cmbFNeckDepth
        '
        cmbFNeckDepth.EditValue = ""
        cmbFNeckDepth.Location = New Point(143, 12)
        cmbFNeckDepth.Name = "cmbFNeckDepth"
        cmbFNeckDepth.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbFNeckDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbFNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFNeckDepth.Properties.DropDownRows = 15
        cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFNeckDepth.Size = New Size(63, 22)
        cmbFNeckDepth.TabIndex = 22
        '
        'GroupControl37
        '
        GroupControl37.Appearance.BackColor = Color.White
        GroupControl37.Appearance.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl37.Appearance.Options.UseBackColor = True
        GroupControl37.Appearance.Options.UseFont = True
        GroupControl37.AppearanceCaption.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl37.AppearanceCaption.Options.UseFont = True
        GroupControl37.Controls.Add(XtraScrollableControl36)
        GroupControl37.Location = New Point(240, 325)
        GroupControl37.Name = "GroupControl37"
        GroupControl37.Size = New Size(213, 63)
        GroupControl37.TabIndex = 22
        GroupControl37.Text = "Leotard Crotch Width"
        '
        'XtraScrollableControl36
        '
        XtraScrollableControl36.Appearance.BackColor = Color.White
        XtraScrollableControl36.Appearance.Options.UseBackColor = True
        XtraScrollableControl36.Controls.Add(cmbCrotchWidth)
        XtraScrollableControl36.Controls.Add(LabelControl96)
        XtraScrollableControl36.Dock = DockStyle.Fill
        XtraScrollableControl36.Location = New Point(2, 23)
        XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl36.Name = "XtraScrollableControl36"
        XtraScrollableControl36.Size = New Size(209, 38)
        XtraScrollableControl36.TabIndex = 0
        '
        'cmbCrotchWidth
        '
        cmbCrotchWidth.Enabled = False
        cmbCrotchWidth.Location = New Point(134, 6)
        cmbCrotchWidth.Name = "cmbCrotchWidth"
        cmbCrotchWidth.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCrotchWidth.Properties.Appearance.Options.UseFont = True
        cmbCrotchWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbCrotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCrotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCrotchWidth.Properties.DropDownRows = 15
        cmbCrotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCrotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCrotchWidth.Size = New Size(63, 22)
        cmbCrotchWidth.TabIndex = 45
        '
        'LabelControl96
        '
        LabelControl96.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl96.Appearance.Options.UseFont = True
        LabelControl96.Location = New Point(14, 9)
        LabelControl96.Name = "LabelControl96"
        LabelControl96.Size = New Size(87, 16)
        LabelControl96.TabIndex = 44
        LabelControl96.Text = "Crotch Width"
        '
        'GroupControl36
        '
        GroupControl36.Appearance.BackColor = Color.White
        GroupControl36.Appearance.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl36.Appearance.Options.UseBackColor = True
        GroupControl36.Appearance.Options.UseFont = True
        GroupControl36.AppearanceCaption.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl36.AppearanceCaption.Options.UseFont = True
        GroupControl36.Controls.Add(XtraScrollableControl35)
        GroupControl36.Location = New Point(16, 386)
        GroupControl36.Name = "GroupControl36"
        GroupControl36.Size = New Size(205, 99)
        GroupControl36.TabIndex = 20
        GroupControl36.Text = "Dart Lengths"
        '
        'XtraScrollableControl35
        '
        XtraScrollableControl35.Appearance.BackColor = Color.White
        XtraScrollableControl35.Appearance.Options.UseBackColor = True
        XtraScrollableControl35.Controls.Add(cmbBLDartLength)
        XtraScrollableControl35.Controls.Add(cmbFLDartLength)
        XtraScrollableControl35.Controls.Add(LabelControl45)
        XtraScrollableControl35.Controls.Add(LabelControl47)
        XtraScrollableControl35.Dock = DockStyle.Fill
        XtraScrollableControl35.Location = New Point(2, 23)
        XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl35.Name = "XtraScrollableControl35"
        XtraScrollableControl35.Size = New Size(201, 74)
        XtraScrollableControl35.TabIndex = 0
        '
        'cmbBLDartLength
        '
        cmbBLDartLength.Enabled = False
        cmbBLDartLength.Location = New Point(126, 38)
        cmbBLDartLength.Name = "cmbBLDartLength"
        cmbBLDartLength.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbBLDartLength.Properties.Appearance.Options.UseFont = True
        cmbBLDartLength.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbBLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBLDartLength.Properties.DropDownRows = 15
        cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBLDartLength.Size = New Size(63, 22)
        cmbBLDartLength.TabIndex = 32
        '
        'cmbFLDartLength
        '
        cmbFLDartLength.Enabled = False
        cmbFLDartLength.Location = New Point(126, 12)
        cmbFLDartLength.Name = "cmbFLDartLength"
        cmbFLDartLength.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbFLDartLength.Properties.Appearance.Options.UseFont = True
        cmbFLDartLength.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbFLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFLDartLength.Properties.DropDownRows = 15
        cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFLDartLength.Size = New Size(63, 22)
        cmbFLDartLength.TabIndex = 30
        '
        'LabelControl45
        '
        LabelControl45.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl45.Appearance.Options.UseFont = True
        LabelControl45.Location = New Point(9, 41)
        LabelControl45.Name = "LabelControl45"
        LabelControl45.Size = New Size(81, 16)
        LabelControl45.TabIndex = 26
        LabelControl45.Text = "Lower Back:"
        '
        'LabelControl47
        '
        LabelControl47.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl47.Appearance.Options.UseFont = True
        LabelControl47.Location = New Point(8, 15)
        LabelControl47.Name = "LabelControl47"
        LabelControl47.Size = New Size(85, 16)
        LabelControl47.TabIndex = 24
        LabelControl47.Text = "Lower Front:"
        '
        'GroupControl2
        '
        GroupControl2.Appearance.BackColor = Color.White
        GroupControl2.Appearance.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl2.Appearance.Options.UseBackColor = True
        GroupControl2.Appearance.Options.UseFont = True
        GroupControl2.AppearanceCaption.Font = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl2.AppearanceCaption.Options.UseFont = True
        GroupControl2.Controls.Add(XtraScrollableControl49)
        GroupControl2.Location = New Point(240, 19)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New Size(213, 300)
        GroupControl2.TabIndex = 19
        GroupControl2.Text = "Settings"
        '
        'XtraScrollableControl49
        '
        XtraScrollableControl49.Appearance.BackColor = Color.White
        XtraScrollableControl49.Appearance.Options.UseBackColor = True
        XtraScrollableControl49.Controls.Add(cmbHipDepth)
        XtraScrollableControl49.Controls.Add(LabelControl79)
        XtraScrollableControl49.Controls.Add(cmbBCrotchExt)
        XtraScrollableControl49.Controls.Add(cmbFCrotchExt)
        XtraScrollableControl49.Controls.Add(cmbHipShape)
        XtraScrollableControl49.Controls.Add(cmbSsDrop)
        XtraScrollableControl49.Controls.Add(cmbLowWaist)
        XtraScrollableControl49.Controls.Add(cmbCbDrop)
        XtraScrollableControl49.Controls.Add(cmbCfDrop)
        XtraScrollableControl49.Controls.Add(LabelControl64)
        XtraScrollableControl49.Controls.Add(LabelControl71)
        XtraScrollableControl49.Controls.Add(LabelControl72)
        XtraScrollableControl49.Controls.Add(LabelControl73)
        XtraScrollableControl49.Controls.Add(LabelControl74)
        XtraScrollableControl49.Controls.Add(LabelControl86)
        XtraScrollableControl49.Controls.Add(LabelControl87)
        XtraScrollableControl49.Controls.Add(LabelControl88)
        XtraScrollableControl49.Controls.Add(cmbSsMove)
        XtraScrollableControl49.Dock = DockStyle.Fill
        XtraScrollableControl49.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl49.Location = New Point(2, 23)
        XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl49.Name = "XtraScrollableControl49"
        XtraScrollableControl49.Size = New Size(209, 275)
        XtraScrollableControl49.TabIndex = 0
        '
        'cmbHipDepth
        '
        cmbHipDepth.Enabled = False
        cmbHipDepth.Location = New Point(133, 238)
        cmbHipDepth.Name = "cmbHipDepth"
        cmbHipDepth.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbHipDepth.Properties.Appearance.Options.UseFont = True
        cmbHipDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbHipDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipDepth.Properties.DropDownRows = 15
        cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHipDepth.Size = New Size(63, 22)
        cmbHipDepth.TabIndex = 37
        '
        'LabelControl79
        '
        LabelControl79.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl79.Appearance.Options.UseFont = True
        LabelControl79.Location = New Point(8, 241)
        LabelControl79.Name = "LabelControl79"
        LabelControl79.Size = New Size(70, 16)
        LabelControl79.TabIndex = 36
        LabelControl79.Text = "Hip Depth:"
        '
        'cmbBCrotchExt
        '
        cmbBCrotchExt.Enabled = False
        cmbBCrotchExt.Location = New Point(134, 151)
        cmbBCrotchExt.Name = "cmbBCrotchExt"
        cmbBCrotchExt.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbBCrotchExt.Properties.Appearance.Options.UseFont = True
        cmbBCrotchExt.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbBCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBCrotchExt.Properties.DropDownRows = 15
        cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBCrotchExt.Size = New Size(63, 22)
        cmbBCrotchExt.TabIndex = 34
        '
        'cmbFCrotchExt
        '
        cmbFCrotchExt.Enabled = False
        cmbFCrotchExt.Location = New Point(134, 126)
        cmbFCrotchExt.Name = "cmbFCrotchExt"
        cmbFCrotchExt.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbFCrotchExt.Properties.Appearance.Options.UseFont = True
        cmbFCrotchExt.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbFCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFCrotchExt.Properties.DropDownRows = 15
        cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFCrotchExt.Size = New Size(63, 22)
        cmbFCrotchExt.TabIndex = 33
        '
        'cmbHipShape
        '
        cmbHipShape.Enabled = False
        cmbHipShape.Location = New Point(134, 212)
        cmbHipShape.Name = "cmbHipShape"
        cmbHipShape.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbHipShape.Properties.Appearance.Options.UseFont = True
        cmbHipShape.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbHipShape.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipShape.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipShape.Properties.DropDownRows = 15
        cmbHipShape.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipShape.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHipShape.Size = New Size(63, 22)
        cmbHipShape.TabIndex = 32
        '
        'cmbSsDrop
        '
        cmbSsDrop.Enabled = False
        cmbSsDrop.Location = New Point(134, 94)
        cmbSsDrop.Name = "cmbSsDrop"
        cmbSsDrop.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbSsDrop.Properties.Appearance.Options.UseFont = True
        cmbSsDrop.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbSsDrop.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSsDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSsDrop.Properties.DropDownRows = 15
        cmbSsDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSsDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSsDrop.Size = New Size(63, 22)
        cmbSsDrop.TabIndex = 32
        '
        'cmbLowWaist
        '
        cmbLowWaist.Enabled = False
        cmbLowWaist.Location = New Point(134, 186)
        cmbLowWaist.Name = "cmbLowWaist"
        cmbLowWaist.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbLowWaist.Properties.Appearance.Options.UseFont = True
        cmbLowWaist.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbLowWaist.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLowWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLowWaist.Properties.DropDownRows = 15
        cmbLowWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLowWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLowWaist.Size = New Size(63, 22)
        cmbLowWaist.TabIndex = 31
        '
        'cmbCbDrop
        '
        cmbCbDrop.Enabled = False
        cmbCbDrop.Location = New Point(134, 68)
        cmbCbDrop.Name = "cmbCbDrop"
        cmbCbDrop.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCbDrop.Properties.Appearance.Options.UseFont = True
        cmbCbDrop.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbCbDrop.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCbDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCbDrop.Properties.DropDownRows = 15
        cmbCbDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCbDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCbDrop.Size = New Size(63, 22)
        cmbCbDrop.TabIndex = 31
        '
        'cmbCfDrop
        '
        cmbCfDrop.Enabled = False
        cmbCfDrop.Location = New Point(134, 43)
        cmbCfDrop.Name = "cmbCfDrop"
        cmbCfDrop.Properties.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCfDrop.Properties.Appearance.Options.UseFont = True
        cmbCfDrop.Properties.AppearanceDropDown.Font = New Font("Verdana", 10)
        cmbCfDrop.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCfDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCfDrop.Properties.DropDownRows = 15
        cmbCfDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCfDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCfDrop.Size = New Size(63, 22)
        cmbCfDrop.TabIndex = 30
        '
        'LabelControl64
        '
        LabelControl64.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl64.Appearance.Options.UseFont = True
        LabelControl64.Location = New Point(9, 154)
        LabelControl64.Name = "LabelControl64"
        LabelControl64.Size = New Size(112, 16)
        LabelControl64.TabIndex = 28
        LabelControl64.Text = "Back Crotch Ext:"
        '
        'LabelControl71
        '
        LabelControl71.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl71.Appearance.Options.UseFont = True
        LabelControl71.Location = New Point(9, 215)
        LabelControl71.Name = "LabelControl71"
        LabelControl71.Size = New Size(72, 16)
        LabelControl71.TabIndex = 26
        LabelControl71.Text = "Hip Shape:"
        '
        'LabelControl72
        '
        LabelControl72.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl72.Appearance.Options.UseFont = True
        LabelControl72.Location = New Point(9, 129)
        LabelControl72.Name = "LabelControl72"
        LabelControl72.Size = New Size(116, 16)
        LabelControl72.TabIndex = 27
        LabelControl72.Text = "Front Crotch Ext:"
        '
        'LabelControl73
        '
        LabelControl73.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl73.Appearance.Options.UseFont = True
        LabelControl73.Location = New Point(7, 189)
        LabelControl73.Name = "LabelControl73"
        LabelControl73.Size = New Size(114, 16)
        LabelControl73.TabIndex = 25
        LabelControl73.Text = "Skirt/Pant Waist:"
        '
        'LabelControl74
        '
        LabelControl74.Appearance.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl74.Appearance.Options.UseFont = True
    End Sub
End Class
