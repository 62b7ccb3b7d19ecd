Partial Class frmShirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShirts))
        Me.XtraScrollableControl62.Controls.Add(Me.optFTorsoDarts1)
        Me.XtraScrollableControl62.Controls.Add(Me.optFTorsoDarts0)
        Me.XtraScrollableControl62.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl62.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl62.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl62.Name = "XtraScrollableControl62"
        Me.XtraScrollableControl62.Size = New System.Drawing.Size(150, 98)
        Me.XtraScrollableControl62.TabIndex = 0
        '
        'optFTorsoDarts2
        '
        Me.optFTorsoDarts2.Location = New System.Drawing.Point(10, 63)
        Me.optFTorsoDarts2.Name = "optFTorsoDarts2"
        Me.optFTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts2.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts2.Properties.Caption = "2 Darts"
        Me.optFTorsoDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts2.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts2.Size = New System.Drawing.Size(96, 20)
        Me.optFTorsoDarts2.TabIndex = 2
        Me.optFTorsoDarts2.TabStop = False
        Me.optFTorsoDarts2.Tag = "2"
        '
        'optFTorsoDarts1
        '
        Me.optFTorsoDarts1.Location = New System.Drawing.Point(10, 38)
        Me.optFTorsoDarts1.Name = "optFTorsoDarts1"
        Me.optFTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts1.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts1.Properties.Caption = "1 Dart"
        Me.optFTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts1.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts1.Size = New System.Drawing.Size(96, 20)
        Me.optFTorsoDarts1.TabIndex = 1
        Me.optFTorsoDarts1.TabStop = False
        Me.optFTorsoDarts1.Tag = "1"
        '
        'optFTorsoDarts0
        '
        Me.optFTorsoDarts0.EditValue = True
        Me.optFTorsoDarts0.Location = New System.Drawing.Point(10, 13)
        Me.optFTorsoDarts0.Name = "optFTorsoDarts0"
        Me.optFTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optFTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts0.Size = New System.Drawing.Size(96, 20)
        Me.optFTorsoDarts0.TabIndex = 0
        Me.optFTorsoDarts0.Tag = "0"
        '
        'GroupControl37
        '
        Me.GroupControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl37.Appearance.Options.UseBackColor = True
        Me.GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl37.AppearanceCaption.Options.UseFont = True
        Me.GroupControl37.Controls.Add(Me.XtraScrollableControl36)
        Me.GroupControl37.Location = New System.Drawing.Point(380, 249)
        Me.GroupControl37.Name = "GroupControl37"
        Me.GroupControl37.Size = New System.Drawing.Size(221, 231)
        Me.GroupControl37.TabIndex = 54
        Me.GroupControl37.Text = "Dart Settings"
        '
        'XtraScrollableControl36
        '
        Me.XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl36.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl36.Controls.Add(Me.cmbShoulderDartPos)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbBTorsoDartPosition)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl38)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbFTorsoDartPosition)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl49)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbDartWidth)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl50)
        Me.XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl36.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl36.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl36.Name = "XtraScrollableControl36"
        Me.XtraScrollableControl36.Size = New System.Drawing.Size(217, 206)
        Me.XtraScrollableControl36.TabIndex = 0
        '
        'cmbShoulderDartPos
        '
        Me.cmbShoulderDartPos.Location = New System.Drawing.Point(125, 70)
        Me.cmbShoulderDartPos.Name = "cmbShoulderDartPos"
        Me.cmbShoulderDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderDartPos.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderDartPos.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderDartPos.Properties.DropDownRows = 15
        Me.cmbShoulderDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderDartPos.Size = New System.Drawing.Size(72, 22)
        Me.cmbShoulderDartPos.TabIndex = 40
        '
        'cmbBTorsoDartPosition
        '
        Me.cmbBTorsoDartPosition.Location = New System.Drawing.Point(125, 158)
        Me.cmbBTorsoDartPosition.Name = "cmbBTorsoDartPosition"
        Me.cmbBTorsoDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBTorsoDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbBTorsoDartPosition.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBTorsoDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBTorsoDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBTorsoDartPosition.Properties.DropDownRows = 15
        Me.cmbBTorsoDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBTorsoDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBTorsoDartPosition.Size = New System.Drawing.Size(72, 22)
        Me.cmbBTorsoDartPosition.TabIndex = 52
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(15, 160)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(90, 16)
        Me.LabelControl11.TabIndex = 51
        Me.LabelControl11.Text = "1st Back Dart"
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(15, 73)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(96, 16)
        Me.LabelControl38.TabIndex = 39
        Me.LabelControl38.Text = "Shoulder Dart:"
        '
        'LabelControl88
        '
        Me.LabelControl88.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl88.Appearance.Options.UseBackColor = True
        Me.LabelControl88.Appearance.Options.UseFont = True
        Me.LabelControl88.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl88.Location = New System.Drawing.Point(22, 111)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl88.TabIndex = 38
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(22, 55)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl12.TabIndex = 38
        '
        'cmbFTorsoDartPosition
        '
        Me.cmbFTorsoDartPosition.Location = New System.Drawing.Point(125, 127)
        Me.cmbFTorsoDartPosition.Name = "cmbFTorsoDartPosition"
        Me.cmbFTorsoDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFTorsoDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbFTorsoDartPosition.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFTorsoDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFTorsoDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFTorsoDartPosition.Properties.DropDownRows = 15
        Me.cmbFTorsoDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFTorsoDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFTorsoDartPosition.Size = New System.Drawing.Size(72, 22)
        Me.cmbFTorsoDartPosition.TabIndex = 35
        '
        'LabelControl49
        '
        Me.LabelControl49.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl49.Appearance.Options.UseFont = True
        Me.LabelControl49.Location = New System.Drawing.Point(15, 130)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(100, 16)
        Me.LabelControl49.TabIndex = 29
        Me.LabelControl49.Text = "1st Front Dart:"
        '
        'cmbDartWidth
        '
        Me.cmbDartWidth.Location = New System.Drawing.Point(125, 15)
        Me.cmbDartWidth.Name = "cmbDartWidth"
        Me.cmbDartWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDartWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbDartWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbDartWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDartWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDartWidth.Properties.DropDownRows = 15
        Me.cmbDartWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbDartWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDartWidth.Size = New System.Drawing.Size(72, 22)
        Me.cmbDartWidth.TabIndex = 34
        '
        'LabelControl50
        '
        Me.LabelControl50.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl50.Appearance.Options.UseFont = True
        Me.LabelControl50.Location = New System.Drawing.Point(16, 18)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(77, 16)
        Me.LabelControl50.TabIndex = 28
        Me.LabelControl50.Text = "Dart Width:"
        '
        'GroupControl36
        '
        Me.GroupControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl36.Appearance.Options.UseBackColor = True
        Me.GroupControl36.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl36.AppearanceCaption.Options.UseFont = True
        Me.GroupControl36.Controls.Add(Me.XtraScrollableControl35)
        Me.GroupControl36.Location = New System.Drawing.Point(380, 16)
        Me.GroupControl36.Name = "GroupControl36"
        Me.GroupControl36.Size = New System.Drawing.Size(221, 209)
        Me.GroupControl36.TabIndex = 53
        Me.GroupControl36.Text = "Dart Lengths"
        '
        'XtraScrollableControl35
        '
        Me.XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl35.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl41)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbBShoulderDartLen)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbBLDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbBUDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbFLDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl43)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl45)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl46)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl47)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl48)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbFUDartLength)
        Me.XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl35.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl35.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl35.Name = "XtraScrollableControl35"
        Me.XtraScrollableControl35.Size = New System.Drawing.Size(217, 184)
        Me.XtraScrollableControl35.TabIndex = 0
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl41.Appearance.Options.UseBackColor = True
        Me.LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl41.Location = New System.Drawing.Point(31, 127)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl41.TabIndex = 39
        '
        'cmbBShoulderDartLen
        '
        Me.cmbBShoulderDartLen.Location = New System.Drawing.Point(126, 145)
        Me.cmbBShoulderDartLen.Name = "cmbBShoulderDartLen"
        Me.cmbBShoulderDartLen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBShoulderDartLen.Properties.Appearance.Options.UseFont = True
        Me.cmbBShoulderDartLen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBShoulderDartLen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBShoulderDartLen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBShoulderDartLen.Properties.DropDownRows = 15
        Me.cmbBShoulderDartLen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBShoulderDartLen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBShoulderDartLen.Size = New System.Drawing.Size(72, 22)
        Me.cmbBShoulderDartLen.TabIndex = 34
        '
        'cmbBLDartLength
        '
        Me.cmbBLDartLength.Location = New System.Drawing.Point(126, 86)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbBLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBLDartLength.Properties.DropDownRows = 15
        Me.cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBLDartLength.Size = New System.Drawing.Size(72, 22)
        Me.cmbBLDartLength.TabIndex = 32
        '
        'cmbBUDartLength
        '
        Me.cmbBUDartLength.Location = New System.Drawing.Point(126, 60)
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBUDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbBUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBUDartLength.Properties.DropDownRows = 15
        Me.cmbBUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBUDartLength.Size = New System.Drawing.Size(72, 22)
        Me.cmbBUDartLength.TabIndex = 31
        '
        'cmbFLDartLength
        '
        Me.cmbFLDartLength.Location = New System.Drawing.Point(126, 35)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbFLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFLDartLength.Properties.DropDownRows = 15
        Me.cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFLDartLength.Size = New System.Drawing.Size(72, 22)
        Me.cmbFLDartLength.TabIndex = 30
        '
        'LabelControl43
        '
        Me.LabelControl43.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl43.Appearance.Options.UseFont = True
        Me.LabelControl43.Location = New System.Drawing.Point(17, 148)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl43.TabIndex = 28
        Me.LabelControl43.Text = "Back Shoulder:"
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Appearance.Options.UseFont = True
        Me.LabelControl45.Location = New System.Drawing.Point(17, 89)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl45.TabIndex = 26
        Me.LabelControl45.Text = "Lower Back:"
        '
        'LabelControl46
        '
        Me.LabelControl46.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl46.Appearance.Options.UseFont = True
        Me.LabelControl46.Location = New System.Drawing.Point(17, 63)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl46.TabIndex = 25
        Me.LabelControl46.Text = "Upper Back:"
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(16, 38)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl47.TabIndex = 24
        Me.LabelControl47.Text = "Lower Front:"
        '
        'LabelControl48
        '
        Me.LabelControl48.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl48.Appearance.Options.UseFont = True
        Me.LabelControl48.Location = New System.Drawing.Point(16, 12)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl48.TabIndex = 23
        Me.LabelControl48.Text = "Upper Front:"
        '
        'cmbFUDartLength
        '
        Me.cmbFUDartLength.Location = New System.Drawing.Point(126, 9)
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFUDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbFUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFUDartLength.Properties.DropDownRows = 15
        Me.cmbFUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFUDartLength.Size = New System.Drawing.Size(72, 22)
        Me.cmbFUDartLength.TabIndex = 22
        '
        'tabSleeve
        '
        Me.tabSleeve.AutoScroll = True
        Me.tabSleeve.Controls.Add(Me.GroupControl13)
        Me.tabSleeve.Controls.Add(Me.GroupControl11)
        Me.tabSleeve.Controls.Add(Me.grpSlvHemShape)
        Me.tabSleeve.Controls.Add(Me.grpSlvUnderarm)
        Me.tabSleeve.Controls.Add(Me.grpSlvPlacket)
        Me.tabSleeve.Controls.Add(Me.grpSlvLength)
        Me.tabSleeve.Controls.Add(Me.grpSlvCap)
        Me.tabSleeve.Controls.Add(Me.grpSlvSettings)
        Me.tabSleeve.ImageOptions.Image = CType(resources.GetObject("tabSleeve.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSleeve.Name = "tabSleeve"
        Me.tabSleeve.Size = New System.Drawing.Size(882, 706)
        Me.tabSleeve.Text = "Sleeve"
        '
        'GroupControl13
        '
        Me.GroupControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl13.Appearance.Options.UseFont = True
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.lstSleeveCuffs)
        Me.GroupControl13.Location = New System.Drawing.Point(472, 14)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(159, 347)
        Me.GroupControl13.TabIndex = 365
        Me.GroupControl13.Text = "Sleeve Cuffs"
        '
        'lstSleeveCuffs
        '
        Me.lstSleeveCuffs.Appearance.BackColor = System.Drawing.Color.White
        Me.lstSleeveCuffs.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSleeveCuffs.Appearance.Options.UseBackColor = True
        Me.lstSleeveCuffs.Appearance.Options.UseFont = True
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
        Me.lstSleeveCuffs.Size = New System.Drawing.Size(155, 322)
        Me.lstSleeveCuffs.TabIndex = 361
        '
        'GroupControl11
        '
        Me.GroupControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl11.Appearance.Options.UseFont = True
        Me.GroupControl11.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl11.AppearanceCaption.Options.UseFont = True
        Me.GroupControl11.Controls.Add(Me.lstSleeveStyles)
        Me.GroupControl11.Location = New System.Drawing.Point(15, 14)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(154, 316)
        Me.GroupControl11.TabIndex = 364
        Me.GroupControl11.Text = "Sleeve Style"
        '
        'lstSleeveStyles
        '
        Me.lstSleeveStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstSleeveStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSleeveStyles.Appearance.Options.UseBackColor = True
        Me.lstSleeveStyles.Appearance.Options.UseFont = True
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
        Me.lstSleeveStyles.Size = New System.Drawing.Size(150, 291)
        Me.lstSleeveStyles.TabIndex = 361
        '
        'grpSlvHemShape
        '
        Me.grpSlvHemShape.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvHemShape.Appearance.Options.UseBackColor = True
        Me.grpSlvHemShape.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvHemShape.AppearanceCaption.Options.UseFont = True
        Me.grpSlvHemShape.Controls.Add(Me.XtraScrollableControl18)
        Me.grpSlvHemShape.Location = New System.Drawing.Point(187, 229)
        Me.grpSlvHemShape.Name = "grpSlvHemShape"
        Me.grpSlvHemShape.Size = New System.Drawing.Size(117, 153)
        Me.grpSlvHemShape.TabIndex = 42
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
        Me.optSleeveHemShape1.Location = New System.Drawing.Point(9, 11)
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
        Me.grpSlvUnderarm.Location = New System.Drawing.Point(187, 14)
        Me.grpSlvUnderarm.Name = "grpSlvUnderarm"
        Me.grpSlvUnderarm.Size = New System.Drawing.Size(121, 196)
        Me.grpSlvUnderarm.TabIndex = 40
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
        Me.XtraScrollableControl14.Size = New System.Drawing.Size(117, 171)
        Me.XtraScrollableControl14.TabIndex = 0
        '
        'chkSleeveGusset
        '
        Me.chkSleeveGusset.Location = New System.Drawing.Point(16, 141)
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
        'grpSlvPlacket
        '
        Me.grpSlvPlacket.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvPlacket.Appearance.Options.UseBackColor = True

    End Sub

End Class
