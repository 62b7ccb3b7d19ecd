Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts1)
        XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts0)
        XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl16.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl16.Name = "XtraScrollableControl16"
        XtraScrollableControl16.Size = New System.Drawing.Size(143, 89)
        XtraScrollableControl16.TabIndex = 0
        Me.optBTorsoDarts2.Location = New System.Drawing.Point(10, 53)
        Me.optBTorsoDarts2.Name = "optBTorsoDarts2"
        Me.optBTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts2.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts2.Properties.Caption = "2 Darts"
        Me.optBTorsoDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts2.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts2.Size = New System.Drawing.Size(96, 20)
        Me.optBTorsoDarts2.TabIndex = 2
        Me.optBTorsoDarts2.TabStop = False
        Me.optBTorsoDarts2.Tag = "2"
        Me.optBTorsoDarts1.Location = New System.Drawing.Point(10, 28)
        Me.optBTorsoDarts1.Name = "optBTorsoDarts1"
        Me.optBTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts1.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts1.Properties.Caption = "1 Dart"
        Me.optBTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts1.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts1.Size = New System.Drawing.Size(96, 20)
        Me.optBTorsoDarts1.TabIndex = 1
        Me.optBTorsoDarts1.TabStop = False
        Me.optBTorsoDarts1.Tag = "1"
        Me.optBTorsoDarts0.EditValue = True
        Me.optBTorsoDarts0.Location = New System.Drawing.Point(10, 3)
        Me.optBTorsoDarts0.Name = "optBTorsoDarts0"
        Me.optBTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optBTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts0.Size = New System.Drawing.Size(96, 20)
        Me.optBTorsoDarts0.TabIndex = 0
        Me.optBTorsoDarts0.Tag = "0"
        GroupControl19.Appearance.BackColor = System.Drawing.Color.White
        GroupControl19.Appearance.Options.UseBackColor = True
        GroupControl19.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl19.AppearanceCaption.Options.UseFont = True
        GroupControl19.Controls.Add(XtraScrollableControl62)
        GroupControl19.Location = New System.Drawing.Point(212, 17)
        GroupControl19.Name = "GroupControl19"
        GroupControl19.Size = New System.Drawing.Size(147, 115)
        GroupControl19.TabIndex = 55
        GroupControl19.Text = "Front Torso Darts"
        XtraScrollableControl62.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl62.Appearance.Options.UseBackColor = True
        XtraScrollableControl62.Controls.Add(Me.optFTorsoDarts2)
        XtraScrollableControl62.Controls.Add(Me.optFTorsoDarts1)
        XtraScrollableControl62.Controls.Add(Me.optFTorsoDarts0)
        XtraScrollableControl62.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl62.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl62.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl62.Name = "XtraScrollableControl62"
        XtraScrollableControl62.Size = New System.Drawing.Size(143, 90)
        XtraScrollableControl62.TabIndex = 0
        Me.optFTorsoDarts2.Location = New System.Drawing.Point(10, 53)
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
        Me.optFTorsoDarts1.Location = New System.Drawing.Point(10, 28)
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
        Me.optFTorsoDarts0.EditValue = True
        Me.optFTorsoDarts0.Location = New System.Drawing.Point(10, 3)
        Me.optFTorsoDarts0.Name = "optFTorsoDarts0"
        Me.optFTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optFTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts0.Size = New System.Drawing.Size(96, 20)
        Me.optFTorsoDarts0.TabIndex = 0
        Me.optFTorsoDarts0.Tag = "0"
        GroupControl37.Appearance.BackColor = System.Drawing.Color.White
        GroupControl37.Appearance.Options.UseBackColor = True
        GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl37.AppearanceCaption.Options.UseFont = True
        GroupControl37.Controls.Add(XtraScrollableControl36)
        GroupControl37.Location = New System.Drawing.Point(378, 236)
        GroupControl37.Name = "GroupControl37"
        GroupControl37.Size = New System.Drawing.Size(211, 227)
        GroupControl37.TabIndex = 54
        GroupControl37.Text = "Dart Settings"
        XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl36.Appearance.Options.UseBackColor = True
        XtraScrollableControl36.Controls.Add(Me.cmbShoulderDartPos)
        XtraScrollableControl36.Controls.Add(Me.cmbBTorsoDartPosition)
        XtraScrollableControl36.Controls.Add(Me.LabelControl102)
        XtraScrollableControl36.Controls.Add(Me.LabelControl38)
        XtraScrollableControl36.Controls.Add(Me.LabelControl12)
        XtraScrollableControl36.Controls.Add(Me.LabelControl39)
        XtraScrollableControl36.Controls.Add(Me.cmbFTorsoDartPosition)
        XtraScrollableControl36.Controls.Add(Me.LabelControl49)
        XtraScrollableControl36.Controls.Add(Me.cmbDartWidth)
        XtraScrollableControl36.Controls.Add(Me.LabelControl41)
        XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl36.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl36.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl36.Name = "XtraScrollableControl36"
        XtraScrollableControl36.Size = New System.Drawing.Size(207, 202)
        XtraScrollableControl36.TabIndex = 0
        Me.cmbShoulderDartPos.Location = New System.Drawing.Point(120, 74)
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
        Me.cmbBTorsoDartPosition.Location = New System.Drawing.Point(120, 157)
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
        LabelControl102.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl102.Appearance.Options.UseFont = True
        Me.LabelControl102.Location = New System.Drawing.Point(8, 159)
        Me.LabelControl102.Name = "LabelControl102"
        Me.LabelControl102.Size = New System.Drawing.Size(90, 16)
        Me.LabelControl102.TabIndex = 51
        Me.LabelControl102.Text = "1st Back Dart"
        LabelControl38.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(8, 77)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(96, 16)
        Me.LabelControl38.TabIndex = 39
        Me.LabelControl38.Text = "Shoulder Dart:"
        LabelControl12.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl12.Appearance.Options.UseBackColor = True
        LabelControl12.Appearance.Options.UseFont = True
        LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(34, 114)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(122, 2)
        Me.LabelControl12.TabIndex = 38
        LabelControl39.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl39.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl39.Appearance.Options.UseBackColor = True
        LabelControl39.Appearance.Options.UseFont = True
        LabelControl39.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl39.Location = New System.Drawing.Point(34, 53)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(122, 2)
        Me.LabelControl39.TabIndex = 38
        Me.cmbFTorsoDartPosition.Location = New System.Drawing.Point(120, 130)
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
        LabelControl49.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl49.Appearance.Options.UseFont = True
        Me.LabelControl49.Location = New System.Drawing.Point(8, 133)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(100, 16)
        Me.LabelControl49.TabIndex = 29
        Me.LabelControl49.Text = "1st Front Dart:"
        Me.cmbDartWidth.Location = New System.Drawing.Point(120, 12)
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
        LabelControl41.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.Location = New System.Drawing.Point(9, 15)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(77, 16)
        Me.LabelControl41.TabIndex = 28
        Me.LabelControl41.Text = "Dart Width:"
        GroupControl36.Appearance.BackColor = System.Drawing.Color.White
        GroupControl36.Appearance.Options.UseBackColor = True
        GroupControl36.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl36.AppearanceCaption.Options.UseFont = True
        GroupControl36.Controls.Add(XtraScrollableControl35)
        GroupControl36.Location = New System.Drawing.Point(378, 17)
        GroupControl36.Name = "GroupControl36"
        GroupControl36.Size = New System.Drawing.Size(211, 197)
        GroupControl36.TabIndex = 53
        GroupControl36.Text = "Dart Lengths"
        XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl35.Appearance.Options.UseBackColor = True
        XtraScrollableControl35.Controls.Add(Me.LabelControl43)
        XtraScrollableControl35.Controls.Add(Me.cmbBShoulderDartLen)
        XtraScrollableControl35.Controls.Add(Me.cmbBLDartLength)
        XtraScrollableControl35.Controls.Add(Me.cmbBUDartLength)
        XtraScrollableControl35.Controls.Add(Me.cmbFLDartLength)
        XtraScrollableControl35.Controls.Add(Me.LabelControl45)
        XtraScrollableControl35.Controls.Add(Me.LabelControl46)
        XtraScrollableControl35.Controls.Add(Me.LabelControl47)
        XtraScrollableControl35.Controls.Add(Me.LabelControl48)
        XtraScrollableControl35.Controls.Add(Me.LabelControl86)
        XtraScrollableControl35.Controls.Add(Me.cmbFUDartLength)
        XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl35.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl35.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl35.Name = "XtraScrollableControl35"
        XtraScrollableControl35.Size = New System.Drawing.Size(207, 172)
        XtraScrollableControl35.TabIndex = 0
        LabelControl43.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl43.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl43.Appearance.Options.UseBackColor = True
        LabelControl43.Appearance.Options.UseFont = True
        LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl43.Location = New System.Drawing.Point(23, 118)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(122, 2)
        Me.LabelControl43.TabIndex = 39
        Me.cmbBShoulderDartLen.Location = New System.Drawing.Point(120, 134)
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
        Me.cmbBLDartLength.Location = New System.Drawing.Point(120, 87)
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
        Me.cmbBUDartLength.Location = New System.Drawing.Point(120, 61)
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
        Me.cmbFLDartLength.Location = New System.Drawing.Point(120, 36)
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
        LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl45.Appearance.Options.UseFont = True
        Me.LabelControl45.Location = New System.Drawing.Point(9, 137)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl45.TabIndex = 28
        Me.LabelControl45.Text = "Back Shoulder:"
        LabelControl46.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl46.Appearance.Options.UseFont = True
        Me.LabelControl46.Location = New System.Drawing.Point(9, 90)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl46.TabIndex = 26
        Me.LabelControl46.Text = "Lower Back:"
        LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(9, 64)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl47.TabIndex = 25
        Me.LabelControl47.Text = "Upper Back:"
        LabelControl48.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl48.Appearance.Options.UseFont = True
        Me.LabelControl48.Location = New System.Drawing.Point(8, 39)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl48.TabIndex = 24
        Me.LabelControl48.Text = "Lower Front:"
        LabelControl86.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl86.Appearance.Options.UseFont = True
        Me.LabelControl86.Location = New System.Drawing.Point(8, 13)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl86.TabIndex = 23
        Me.LabelControl86.Text = "Upper Front:"
        Me.cmbFUDartLength.Location = New System.Drawing.Point(120, 10)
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
        Me.optBDarts8.Location = New System.Drawing.Point(41, 488)
        Me.optBDarts8.Name = "optBDarts8"
        Me.optBDarts8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts8.Properties.Appearance.Options.UseFont = True
        Me.optBDarts8.Properties.Caption = "Back Vent"
        Me.optBDarts8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts8.Properties.RadioGroupIndex = 1
        Me.optBDarts8.Size = New System.Drawing.Size(125, 20)
        Me.optBDarts8.TabIndex = 9
        Me.optBDarts8.TabStop = False
        Me.optBDarts8.Tag = "8"
        Me.optBDarts8.Visible = False
        tabSleeve.AutoScroll = True
        tabSleeve.Controls.Add(Me.GroupControl20)
        tabSleeve.Controls.Add(Me.GroupControl14)
        tabSleeve.Controls.Add(Me.grpSlvCap)
        tabSleeve.Controls.Add(Me.grpSlvHemShape)
        tabSleeve.Controls.Add(Me.grpSlvUnderarm)
        tabSleeve.Controls.Add(Me.grpSlvSettings)
        tabSleeve.Controls.Add(Me.grpSlvPlacket)
        tabSleeve.Controls.Add(Me.grpSlvLength)
        tabSleeve.ImageOptions.Image = CType(resources.GetObject("tabSleeve.ImageOptions.Image"), System.Drawing.Image)
        tabSleeve.Name = "tabSleeve"
        tabSleeve.Size = New System.Drawing.Size(871, 706)
        tabSleeve.Text = "Sleeve"
        GroupControl20.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        GroupControl20.Appearance.Options.UseFont = True
        GroupControl20.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl20.AppearanceCaption.Options.UseFont = True
        GroupControl20.Controls.Add(lstSleeveCuffs)
        GroupControl20.Location = New System.Drawing.Point(468, 13)
        GroupControl20.Name = "GroupControl20"
        GroupControl20.Size = New System.Drawing.Size(161, 331)
        GroupControl20.TabIndex = 365
        GroupControl20.Text = "Sleeve Cuffs"
        lstSleeveCuffs.Appearance.BackColor = System.Drawing.Color.White
        lstSleeveCuffs.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstSleeveCuffs.Appearance.Options.UseBackColor = True
        lstSleeveCuffs.Appearance.Options.UseFont = True
        lstSleeveCuffs.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        lstSleeveCuffs.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveCuffs.AppearanceHighlight.Options.UseBackColor = True
        lstSleeveCuffs.AppearanceHighlight.Options.UseFont = True
        lstSleeveCuffs.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        lstSleeveCuffs.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveCuffs.AppearanceSelected.Options.UseBackColor = True
        lstSleeveCuffs.AppearanceSelected.Options.UseFont = True
        lstSleeveCuffs.Dock = System.Windows.Forms.DockStyle.Fill
        lstSleeveCuffs.ImageList = imgStyles
        lstSleeveCuffs.Location = New System.Drawing.Point(2, 23)
        lstSleeveCuffs.Name = "lstSleeveCuffs"
        lstSleeveCuffs.Size = New System.Drawing.Size(157, 306)
        lstSleeveCuffs.TabIndex = 361
        GroupControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        GroupControl14.Appearance.Options.UseFont = True
        GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl14.AppearanceCaption.Options.UseFont = True
        GroupControl14.Controls.Add(lstSleeveStyles)
        GroupControl14.Location = New System.Drawing.Point(17, 13)
        GroupControl14.Name = "GroupControl14"
        GroupControl14.Size = New System.Drawing.Size(156, 331)
        GroupControl14.TabIndex = 364
        GroupControl14.Text = "Sleeve Style"
        lstSleeveStyles.Appearance.BackColor = System.Drawing.Color.White
        lstSleeveStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstSleeveStyles.Appearance.Options.UseBackColor = True
        lstSleeveStyles.Appearance.Options.UseFont = True
        lstSleeveStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        lstSleeveStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveStyles.AppearanceHighlight.Options.UseBackColor = True
        lstSleeveStyles.AppearanceHighlight.Options.UseFont = True
        lstSleeveStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        lstSleeveStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveStyles.AppearanceSelected.Options.UseBackColor = True
        lstSleeveStyles.AppearanceSelected.Options.UseFont = True
        lstSleeveStyles.Dock = System.Windows.Forms.DockStyle.Fill
        lstSleeveStyles.ImageList = imgStyles
        lstSleeveStyles.Location = New System.Drawing.Point(2, 23)
        lstSleeveStyles.Name = "lstSleeveStyles"
        lstSleeveStyles.Size = New System.Drawing.Size(152, 306)
        lstSleeveStyles.TabIndex = 361
        grpSlvCap.Appearance.BackColor = System.Drawing.Color.White
        grpSlvCap.Appearance.Options.UseBackColor = True
        grpSlvCap.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSlvCap.AppearanceCaption.Options.UseFont = True
        grpSlvCap.Controls.Add(XtraScrollableControl25)
        grpSlvCap.Location = New System.Drawing.Point(642, 360)
        grpSlvCap.Name = "grpSlvCap"
        grpSlvCap.Size = New System.Drawing.Size(204, 163)
        grpSlvCap.TabIndex = 37
        grpSlvCap.Text = "Cap Settings"
        XtraScrollableControl25.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl25.Appearance.Options.UseBackColor = True
        XtraScrollableControl25.Controls.Add(Me.cmdCapReset)
        XtraScrollableControl25.Controls.Add(Me.cmdCapUp)
        XtraScrollableControl25.Controls.Add(Me.cmdCapDown)
        XtraScrollableControl25.Controls.Add(Me.LabelControl14)
        XtraScrollableControl25.Controls.Add(Me.lblCapEase)
        XtraScrollableControl25.Controls.Add(Me.LabelControl13)
        XtraScrollableControl25.Controls.Add(Me.cmbSleeveCapHeight)
        XtraScrollableControl25.Controls.Add(Me.LabelControl11)
        XtraScrollableControl25.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl25.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl25.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl25.Name = "XtraScrollableControl25"
        XtraScrollableControl25.Size = New System.Drawing.Size(200, 138)
        XtraScrollableControl25.TabIndex = 0
        Me.cmdCapReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapReset.Appearance.Options.UseFont = True
        Me.cmdCapReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapReset.ImageOptions.Image = CType(resources.GetObject("cmdCapReset.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapReset.Location = New System.Drawing.Point(157, 6)
        Me.cmdCapReset.Name = "cmdCapReset"
        Me.cmdCapReset.Size = New System.Drawing.Size(32, 32)
        Me.cmdCapReset.TabIndex = 41
        Me.cmdCapUp.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapUp.Appearance.Options.UseFont = True
        Me.cmdCapUp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapUp.ImageOptions.Image = CType(resources.GetObject("cmdCapUp.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapUp.Location = New System.Drawing.Point(127, 42)
        Me.cmdCapUp.Name = "cmdCapUp"
        Me.cmdCapUp.Size = New System.Drawing.Size(29, 25)
        Me.cmdCapUp.TabIndex = 40
        Me.cmdCapDown.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapDown.Appearance.Options.UseFont = True
        Me.cmdCapDown.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapDown.ImageOptions.Image = CType(resources.GetObject("cmdCapDown.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapDown.Location = New System.Drawing.Point(95, 42)
        Me.cmdCapDown.Name = "cmdCapDown"
        Me.cmdCapDown.Size = New System.Drawing.Size(29, 25)
        Me.cmdCapDown.TabIndex = 39
        LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl14.Appearance.Options.UseBackColor = True
        LabelControl14.Appearance.Options.UseFont = True
        LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(23, 76)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl14.TabIndex = 38
        Me.lblCapEase.BackColor = System.Drawing.Color.FloralWhite
        Me.lblCapEase.CharacterOnly = False
        Me.lblCapEase.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblCapEase.EnterKey = False
        Me.lblCapEase.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapEase.Location = New System.Drawing.Point(94, 14)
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
        LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(8, 17)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl13.TabIndex = 36
        Me.LabelControl13.Text = "Cap Ease:"
        Me.cmbSleeveCapHeight.Enabled = False
        Me.cmbSleeveCapHeight.Location = New System.Drawing.Point(98, 90)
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
        LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
