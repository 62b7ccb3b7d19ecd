Partial Class frmBlouses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBlouses))
        optBDarts0.Location = New System.Drawing.Point(8, 6)
        optBDarts0.Name = "optBDarts0"
        optBDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBDarts0.Properties.Appearance.Options.UseFont = True
        optBDarts0.Properties.Caption = "No Darts"
        optBDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBDarts0.Properties.RadioGroupIndex = 1
        optBDarts0.Size = New System.Drawing.Size(156, 20)
        optBDarts0.TabIndex = 0
        optBDarts0.TabStop = False
        optBDarts0.Tag = "0"
        '
        'GroupControl36
        '
        GroupControl36.Appearance.BackColor = System.Drawing.Color.White
        GroupControl36.Appearance.Options.UseBackColor = True
        GroupControl36.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl36.AppearanceCaption.Options.UseFont = True
        GroupControl36.Controls.Add(Me.XtraScrollableControl35)
        GroupControl36.Location = New System.Drawing.Point(579, 14)
        GroupControl36.Name = "GroupControl36"
        GroupControl36.Size = New System.Drawing.Size(192, 200)
        GroupControl36.TabIndex = 88
        GroupControl36.Text = "Dart Lengths"
        '
        'XtraScrollableControl35
        '
        XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl35.Appearance.Options.UseBackColor = True
        XtraScrollableControl35.Controls.Add(Me.LabelControl45)
        XtraScrollableControl35.Controls.Add(Me.cmbBShoulderDartLen)
        XtraScrollableControl35.Controls.Add(Me.cmbBLDartLength)
        XtraScrollableControl35.Controls.Add(Me.cmbBUDartLength)
        XtraScrollableControl35.Controls.Add(Me.cmbFLDartLength)
        XtraScrollableControl35.Controls.Add(Me.LabelControl46)
        XtraScrollableControl35.Controls.Add(Me.LabelControl47)
        XtraScrollableControl35.Controls.Add(Me.LabelControl48)
        XtraScrollableControl35.Controls.Add(Me.LabelControl95)
        XtraScrollableControl35.Controls.Add(Me.LabelControl102)
        XtraScrollableControl35.Controls.Add(Me.cmbFUDartLength)
        XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl35.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl35.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl35.Name = "XtraScrollableControl35"
        XtraScrollableControl35.Size = New System.Drawing.Size(188, 175)
        XtraScrollableControl35.TabIndex = 0
        '
        'LabelControl45
        '
        LabelControl45.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl45.Appearance.Options.UseBackColor = True
        LabelControl45.Appearance.Options.UseFont = True
        LabelControl45.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl45.Location = New System.Drawing.Point(35, 122)
        LabelControl45.Name = "LabelControl45"
        LabelControl45.Size = New System.Drawing.Size(122, 2)
        LabelControl45.TabIndex = 39
        '
        'cmbBShoulderDartLen
        '
        cmbBShoulderDartLen.Location = New System.Drawing.Point(117, 138)
        cmbBShoulderDartLen.Name = "cmbBShoulderDartLen"
        cmbBShoulderDartLen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBShoulderDartLen.Properties.Appearance.Options.UseFont = True
        cmbBShoulderDartLen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBShoulderDartLen.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBShoulderDartLen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBShoulderDartLen.Properties.DropDownRows = 15
        cmbBShoulderDartLen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBShoulderDartLen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBShoulderDartLen.Size = New System.Drawing.Size(63, 22)
        cmbBShoulderDartLen.TabIndex = 34
        '
        'cmbBLDartLength
        '
        cmbBLDartLength.Location = New System.Drawing.Point(117, 87)
        cmbBLDartLength.Name = "cmbBLDartLength"
        cmbBLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBLDartLength.Properties.Appearance.Options.UseFont = True
        cmbBLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBLDartLength.Properties.DropDownRows = 15
        cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBLDartLength.Size = New System.Drawing.Size(63, 22)
        cmbBLDartLength.TabIndex = 32
        '
        'cmbBUDartLength
        '
        cmbBUDartLength.Location = New System.Drawing.Point(117, 61)
        cmbBUDartLength.Name = "cmbBUDartLength"
        cmbBUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBUDartLength.Properties.Appearance.Options.UseFont = True
        cmbBUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBUDartLength.Properties.DropDownRows = 15
        cmbBUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBUDartLength.Size = New System.Drawing.Size(63, 22)
        cmbBUDartLength.TabIndex = 31
        '
        'cmbFLDartLength
        '
        cmbFLDartLength.Location = New System.Drawing.Point(117, 36)
        cmbFLDartLength.Name = "cmbFLDartLength"
        cmbFLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFLDartLength.Properties.Appearance.Options.UseFont = True
        cmbFLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFLDartLength.Properties.DropDownRows = 15
        cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFLDartLength.Size = New System.Drawing.Size(63, 22)
        cmbFLDartLength.TabIndex = 30
        '
        'LabelControl46
        '
        LabelControl46.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl46.Appearance.Options.UseFont = True
        LabelControl46.Location = New System.Drawing.Point(13, 141)
        LabelControl46.Name = "LabelControl46"
        LabelControl46.Size = New System.Drawing.Size(99, 16)
        LabelControl46.TabIndex = 28
        LabelControl46.Text = "Back Shoulder:"
        '
        'LabelControl47
        '
        LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl47.Appearance.Options.UseFont = True
        LabelControl47.Location = New System.Drawing.Point(13, 90)
        LabelControl47.Name = "LabelControl47"
        LabelControl47.Size = New System.Drawing.Size(81, 16)
        LabelControl47.TabIndex = 26
        LabelControl47.Text = "Lower Back:"
        '
        'LabelControl48
        '
        LabelControl48.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl48.Appearance.Options.UseFont = True
        LabelControl48.Location = New System.Drawing.Point(13, 64)
        LabelControl48.Name = "LabelControl48"
        LabelControl48.Size = New System.Drawing.Size(80, 16)
        LabelControl48.TabIndex = 25
        LabelControl48.Text = "Upper Back:"
        '
        'LabelControl95
        '
        LabelControl95.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl95.Appearance.Options.UseFont = True
        LabelControl95.Location = New System.Drawing.Point(12, 39)
        LabelControl95.Name = "LabelControl95"
        LabelControl95.Size = New System.Drawing.Size(85, 16)
        LabelControl95.TabIndex = 24
        LabelControl95.Text = "Lower Front:"
        '
        'LabelControl102
        '
        LabelControl102.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl102.Appearance.Options.UseFont = True
        LabelControl102.Location = New System.Drawing.Point(12, 13)
        LabelControl102.Name = "LabelControl102"
        LabelControl102.Size = New System.Drawing.Size(84, 16)
        LabelControl102.TabIndex = 23
        LabelControl102.Text = "Upper Front:"
        '
        'cmbFUDartLength
        '
        cmbFUDartLength.Location = New System.Drawing.Point(117, 10)
        cmbFUDartLength.Name = "cmbFUDartLength"
        cmbFUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFUDartLength.Properties.Appearance.Options.UseFont = True
        cmbFUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFUDartLength.Properties.DropDownRows = 15
        cmbFUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFUDartLength.Size = New System.Drawing.Size(63, 22)
        cmbFUDartLength.TabIndex = 22
        '
        'GroupControl4
        '
        GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        GroupControl4.Appearance.Options.UseBackColor = True
        GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl4.AppearanceCaption.Options.UseFont = True
        GroupControl4.Controls.Add(Me.XtraScrollableControl50)
        GroupControl4.Location = New System.Drawing.Point(211, 339)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.Size = New System.Drawing.Size(171, 95)
        GroupControl4.TabIndex = 91
        GroupControl4.Text = "Waist Pleats"
        '
        'XtraScrollableControl50
        '
        XtraScrollableControl50.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl50.Appearance.Options.UseBackColor = True
        XtraScrollableControl50.Controls.Add(Me.chkBWaistPleats)
        XtraScrollableControl50.Controls.Add(Me.chkFWaistPleats)
        XtraScrollableControl50.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl50.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl50.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl50.Name = "XtraScrollableControl50"
        XtraScrollableControl50.Size = New System.Drawing.Size(167, 70)
        XtraScrollableControl50.TabIndex = 0
        '
        'chkBWaistPleats
        '
        chkBWaistPleats.Location = New System.Drawing.Point(9, 36)
        chkBWaistPleats.Name = "chkBWaistPleats"
        chkBWaistPleats.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkBWaistPleats.Properties.Appearance.Options.UseFont = True
        chkBWaistPleats.Properties.Caption = "Back Waist"
        chkBWaistPleats.Size = New System.Drawing.Size(134, 20)
        chkBWaistPleats.TabIndex = 1
        '
        'chkFWaistPleats
        '
        chkFWaistPleats.Location = New System.Drawing.Point(9, 5)
        chkFWaistPleats.Name = "chkFWaistPleats"
        chkFWaistPleats.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkFWaistPleats.Properties.Appearance.Options.UseFont = True
        chkFWaistPleats.Properties.Caption = "Front Waist"
        chkFWaistPleats.Size = New System.Drawing.Size(131, 20)
        chkFWaistPleats.TabIndex = 0
        '
        'GroupControl35
        '
        GroupControl35.Appearance.BackColor = System.Drawing.Color.White
        GroupControl35.Appearance.Options.UseBackColor = True
        GroupControl35.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl35.AppearanceCaption.Options.UseFont = True
        GroupControl35.Controls.Add(Me.XtraScrollableControl34)
        GroupControl35.Location = New System.Drawing.Point(579, 227)
        GroupControl35.Name = "GroupControl35"
        GroupControl35.Size = New System.Drawing.Size(192, 95)
        GroupControl35.TabIndex = 89
        GroupControl35.Text = "Dart Size"
        '
        'XtraScrollableControl34
        '
        XtraScrollableControl34.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl34.Appearance.Options.UseBackColor = True
        XtraScrollableControl34.Controls.Add(Me.LabelControl37)
        XtraScrollableControl34.Controls.Add(Me.cmbBustCupAdj)
        XtraScrollableControl34.Controls.Add(Me.cmbDartOverride)
        XtraScrollableControl34.Controls.Add(Me.LabelControl43)
        XtraScrollableControl34.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl34.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl34.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl34.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl34.Name = "XtraScrollableControl34"
        XtraScrollableControl34.Size = New System.Drawing.Size(188, 70)
        XtraScrollableControl34.TabIndex = 0
        '
        'LabelControl37
        '
        LabelControl37.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl37.Appearance.Options.UseFont = True
        LabelControl37.Location = New System.Drawing.Point(12, 37)
        LabelControl37.Name = "LabelControl37"
        LabelControl37.Size = New System.Drawing.Size(91, 16)
        LabelControl37.TabIndex = 328
        LabelControl37.Text = "Bust Cup Adj:"
        '
        'cmbBustCupAdj
        '
        cmbBustCupAdj.Location = New System.Drawing.Point(116, 34)
        cmbBustCupAdj.Name = "cmbBustCupAdj"
        cmbBustCupAdj.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBustCupAdj.Properties.Appearance.Options.UseFont = True
        cmbBustCupAdj.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBustCupAdj.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBustCupAdj.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBustCupAdj.Properties.DropDownRows = 15
        cmbBustCupAdj.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBustCupAdj.Size = New System.Drawing.Size(63, 22)
        cmbBustCupAdj.TabIndex = 327
        cmbBustCupAdj.TabStop = False
        '
        'cmbDartOverride
        '
        cmbDartOverride.Location = New System.Drawing.Point(116, 7)
        cmbDartOverride.Name = "cmbDartOverride"
        cmbDartOverride.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbDartOverride.Properties.Appearance.Options.UseFont = True
        cmbDartOverride.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbDartOverride.Properties.AppearanceDropDown.Options.UseFont = True
        cmbDartOverride.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDartOverride.Properties.DropDownRows = 15
        cmbDartOverride.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbDartOverride.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbDartOverride.Size = New System.Drawing.Size(63, 22)
        cmbDartOverride.TabIndex = 35
        '
        'LabelControl43
        '
        LabelControl43.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl43.Appearance.Options.UseFont = True
        LabelControl43.Location = New System.Drawing.Point(14, 10)
        LabelControl43.Name = "LabelControl43"
        LabelControl43.Size = New System.Drawing.Size(94, 16)
        LabelControl43.TabIndex = 29
        LabelControl43.Text = "Dart Override:"
        '
        'GroupControl37
        '
        GroupControl37.Appearance.BackColor = System.Drawing.Color.White
        GroupControl37.Appearance.Options.UseBackColor = True
        GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl37.AppearanceCaption.Options.UseFont = True
        GroupControl37.Controls.Add(Me.XtraScrollableControl36)
        GroupControl37.Location = New System.Drawing.Point(579, 337)
        GroupControl37.Name = "GroupControl37"
        GroupControl37.Size = New System.Drawing.Size(192, 222)
        GroupControl37.TabIndex = 90
        GroupControl37.Text = "Dart Position"
        '
        'XtraScrollableControl36
        '
        XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl36.Appearance.Options.UseBackColor = True
        XtraScrollableControl36.Controls.Add(Me.cmbBTorsoDartPos)
        XtraScrollableControl36.Controls.Add(Me.LabelControl38)
        XtraScrollableControl36.Controls.Add(Me.cmbShoulderDartPos)
        XtraScrollableControl36.Controls.Add(Me.LabelControl39)
        XtraScrollableControl36.Controls.Add(Me.LabelControl40)
        XtraScrollableControl36.Controls.Add(Me.LabelControl41)
        XtraScrollableControl36.Controls.Add(Me.cmbDartPtHorz)
        XtraScrollableControl36.Controls.Add(Me.cmbDartPtVert)
        XtraScrollableControl36.Controls.Add(Me.LabelControl49)
        XtraScrollableControl36.Controls.Add(Me.LabelControl50)
        XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl36.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl36.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl36.Name = "XtraScrollableControl36"
        XtraScrollableControl36.Size = New System.Drawing.Size(188, 197)
        XtraScrollableControl36.TabIndex = 0
        '
        'cmbBTorsoDartPos
        '
        cmbBTorsoDartPos.Location = New System.Drawing.Point(116, 150)
        cmbBTorsoDartPos.Name = "cmbBTorsoDartPos"
        cmbBTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBTorsoDartPos.Properties.Appearance.Options.UseFont = True
        cmbBTorsoDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBTorsoDartPos.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBTorsoDartPos.Properties.DropDownRows = 15
        cmbBTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBTorsoDartPos.Size = New System.Drawing.Size(63, 22)
        cmbBTorsoDartPos.TabIndex = 42
        '
        'LabelControl38
        '
        LabelControl38.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl38.Appearance.Options.UseFont = True
        LabelControl38.Location = New System.Drawing.Point(14, 153)
        LabelControl38.Name = "LabelControl38"
        LabelControl38.Size = New System.Drawing.Size(90, 16)
        LabelControl38.TabIndex = 41
        LabelControl38.Text = "1st Back Dart"
        '
        'cmbShoulderDartPos
        '
        cmbShoulderDartPos.Location = New System.Drawing.Point(117, 96)
        cmbShoulderDartPos.Name = "cmbShoulderDartPos"
        cmbShoulderDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbShoulderDartPos.Properties.Appearance.Options.UseFont = True
        cmbShoulderDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbShoulderDartPos.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderDartPos.Properties.DropDownRows = 15
        cmbShoulderDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderDartPos.Size = New System.Drawing.Size(63, 22)
        cmbShoulderDartPos.TabIndex = 40
        '
        'LabelControl39
        '
        LabelControl39.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl39.Appearance.Options.UseFont = True
        LabelControl39.Location = New System.Drawing.Point(14, 99)
        LabelControl39.Name = "LabelControl39"
        LabelControl39.Size = New System.Drawing.Size(96, 16)
        LabelControl39.TabIndex = 39
        LabelControl39.Text = "Shoulder Dart:"
        '
        'LabelControl40
        '
        LabelControl40.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl40.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl40.Appearance.Options.UseBackColor = True
        LabelControl40.Appearance.Options.UseFont = True
        LabelControl40.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl40.Location = New System.Drawing.Point(35, 132)
        LabelControl40.Name = "LabelControl40"
        LabelControl40.Size = New System.Drawing.Size(122, 2)
        LabelControl40.TabIndex = 38
        '
        'LabelControl41
        '
        LabelControl41.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl41.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl41.Appearance.Options.UseBackColor = True
        LabelControl41.Appearance.Options.UseFont = True
        LabelControl41.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl41.Location = New System.Drawing.Point(35, 78)
        LabelControl41.Name = "LabelControl41"
        LabelControl41.Size = New System.Drawing.Size(122, 2)
        LabelControl41.TabIndex = 38
        '
        'cmbDartPtHorz
        '
        cmbDartPtHorz.Location = New System.Drawing.Point(116, 39)
        cmbDartPtHorz.Name = "cmbDartPtHorz"
        cmbDartPtHorz.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbDartPtHorz.Properties.Appearance.Options.UseFont = True
        cmbDartPtHorz.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbDartPtHorz.Properties.AppearanceDropDown.Options.UseFont = True
        cmbDartPtHorz.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDartPtHorz.Properties.DropDownRows = 15
        cmbDartPtHorz.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbDartPtHorz.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbDartPtHorz.Size = New System.Drawing.Size(63, 22)
        cmbDartPtHorz.TabIndex = 35
        '
        'cmbDartPtVert
        '
        cmbDartPtVert.Location = New System.Drawing.Point(116, 8)
        cmbDartPtVert.Name = "cmbDartPtVert"
        cmbDartPtVert.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbDartPtVert.Properties.Appearance.Options.UseFont = True
        cmbDartPtVert.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbDartPtVert.Properties.AppearanceDropDown.Options.UseFont = True
        cmbDartPtVert.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDartPtVert.Properties.DropDownRows = 15
        cmbDartPtVert.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbDartPtVert.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbDartPtVert.Size = New System.Drawing.Size(63, 22)
        cmbDartPtVert.TabIndex = 34
        '
        'LabelControl49
        '
        LabelControl49.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl49.Appearance.Options.UseFont = True
        LabelControl49.Location = New System.Drawing.Point(13, 42)
        LabelControl49.Name = "LabelControl49"
        LabelControl49.Size = New System.Drawing.Size(87, 16)
        LabelControl49.TabIndex = 29
        LabelControl49.Text = "Dart Pt Horz:"
        '
        'LabelControl50
        '
        LabelControl50.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl50.Appearance.Options.UseFont = True
        LabelControl50.Location = New System.Drawing.Point(13, 11)
        LabelControl50.Name = "LabelControl50"
        LabelControl50.Size = New System.Drawing.Size(86, 16)
        LabelControl50.TabIndex = 28
        LabelControl50.Text = "Dart Pt Vert:"
        '
        'tabSleeve
        '
        tabSleeve.AutoScroll = True
        tabSleeve.Controls.Add(Me.GroupControl6)
        tabSleeve.Controls.Add(Me.GroupControl9)
        tabSleeve.Controls.Add(Me.grpSlvUnderarm)
        tabSleeve.Controls.Add(Me.grpSlvCap)
        tabSleeve.Controls.Add(Me.grpSlvHemShape)
        tabSleeve.Controls.Add(Me.grpSlvSettings)
        tabSleeve.Controls.Add(Me.grpSlvLength)
        tabSleeve.Controls.Add(Me.grpSlvPlacket)
        tabSleeve.Controls.Add(Me.grpSlvGodet)
        tabSleeve.ImageOptions.Image = CType(resources.GetObject("tabSleeve.ImageOptions.Image"), System.Drawing.Image)
        tabSleeve.Name = "tabSleeve"
        tabSleeve.Size = New System.Drawing.Size(880, 705)
        tabSleeve.Text = "Sleeve"
        '
        'GroupControl6
        '
        GroupControl6.Appearance.Options.UseFont = True
        GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl6.AppearanceCaption.Options.UseFont = True
        GroupControl6.Controls.Add(Me.lstSleeveCuffs)
        GroupControl6.Location = New System.Drawing.Point(485, 13)
        GroupControl6.Name = "GroupControl6"
        GroupControl6.Size = New System.Drawing.Size(145, 560)
        GroupControl6.TabIndex = 375
        GroupControl6.Text = "Sleeve Cuffs"
        '
        'lstSleeveCuffs
        '
        lstSleeveCuffs.Appearance.BackColor = System.Drawing.Color.White
        lstSleeveCuffs.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstSleeveCuffs.Appearance.Options.UseBackColor = True
        lstSleeveCuffs.Appearance.Options.UseFont = True
        lstSleeveCuffs.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveCuffs.AppearanceDisabled.Options.UseFont = True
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
        lstSleeveCuffs.Size = New System.Drawing.Size(141, 535)
        lstSleeveCuffs.TabIndex = 361
        '
        'GroupControl9
        '
        GroupControl9.Appearance.Options.UseFont = True
        GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl9.AppearanceCaption.Options.UseFont = True
        GroupControl9.Controls.Add(Me.lstSleeveStyles)
        GroupControl9.Location = New System.Drawing.Point(18, 13)
        GroupControl9.Name = "GroupControl9"
        GroupControl9.Size = New System.Drawing.Size(171, 675)
        GroupControl9.TabIndex = 374
        GroupControl9.Text = "Sleeve Style"
        '
        'lstSleeveStyles
        '
        lstSleeveStyles.Appearance.BackColor = System.Drawing.Color.White
        lstSleeveStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstSleeveStyles.Appearance.Options.UseBackColor = True
        lstSleeveStyles.Appearance.Options.UseFont = True
        lstSleeveStyles.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveStyles.AppearanceDisabled.Options.UseFont = True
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
        lstSleeveStyles.Size = New System.Drawing.Size(167, 650)
        lstSleeveStyles.TabIndex = 361
        '
        'grpSlvUnderarm
        '
        grpSlvUnderarm.Appearance.BackColor = System.Drawing.Color.White
        grpSlvUnderarm.Appearance.Options.UseBackColor = True
        grpSlvUnderarm.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSlvUnderarm.AppearanceCaption.Options.UseFont = True
        grpSlvUnderarm.Controls.Add(Me.XtraScrollableControl14)
        grpSlvUnderarm.Location = New System.Drawing.Point(203, 13)
        grpSlvUnderarm.Name = "grpSlvUnderarm"
        grpSlvUnderarm.Size = New System.Drawing.Size(128, 234)
        grpSlvUnderarm.TabIndex = 367
        grpSlvUnderarm.Text = "Underarm"
        '
        'XtraScrollableControl14
        '
        XtraScrollableControl14.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl14.Appearance.Options.UseBackColor = True
        XtraScrollableControl14.Controls.Add(Me.chkSleeveGusset)
        XtraScrollableControl14.Controls.Add(Me.LabelControl36)
        XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam6)
        XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam5)
        XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam4)
        XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam3)
        XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam2)
        XtraScrollableControl14.Controls.Add(Me.optUnderarmSeam1)
        XtraScrollableControl14.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl14.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl14.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl14.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl14.Name = "XtraScrollableControl14"
        XtraScrollableControl14.Size = New System.Drawing.Size(124, 209)
        XtraScrollableControl14.TabIndex = 0
        '
        'chkSleeveGusset
        '
        chkSleeveGusset.Location = New System.Drawing.Point(12, 177)
        chkSleeveGusset.Name = "chkSleeveGusset"
        chkSleeveGusset.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkSleeveGusset.Properties.Appearance.Options.UseFont = True
        chkSleeveGusset.Properties.Caption = "Gusset"
        chkSleeveGusset.Size = New System.Drawing.Size(102, 20)
        chkSleeveGusset.TabIndex = 18
        '
        'LabelControl36
        '
        LabelControl36.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl36.Appearance.Options.UseBackColor = True
        LabelControl36.Appearance.Options.UseFont = True
        LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl36.Location = New System.Drawing.Point(7, 162)
        LabelControl36.Name = "LabelControl36"
        LabelControl36.Size = New System.Drawing.Size(87, 2)
        LabelControl36.TabIndex = 19
        '
        'optUnderarmSeam6
        '
        optUnderarmSeam6.Enabled = False
        optUnderarmSeam6.Location = New System.Drawing.Point(10, 131)
        optUnderarmSeam6.Name = "optUnderarmSeam6"
        optUnderarmSeam6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optUnderarmSeam6.Properties.Appearance.Options.UseFont = True
        optUnderarmSeam6.Properties.Caption = "Flared"
        optUnderarmSeam6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optUnderarmSeam6.Properties.RadioGroupIndex = 1
        optUnderarmSeam6.Size = New System.Drawing.Size(104, 20)
        optUnderarmSeam6.TabIndex = 8
        optUnderarmSeam6.TabStop = False
        optUnderarmSeam6.Tag = "6"
        '
        'optUnderarmSeam5
        '
        optUnderarmSeam5.Enabled = False
        optUnderarmSeam5.Location = New System.Drawing.Point(10, 106)
        optUnderarmSeam5.Name = "optUnderarmSeam5"
        optUnderarmSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optUnderarmSeam5.Properties.Appearance.Options.UseFont = True
        optUnderarmSeam5.Properties.Caption = "Elbow Dart"
        optUnderarmSeam5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optUnderarmSeam5.Properties.RadioGroupIndex = 1
        optUnderarmSeam5.Size = New System.Drawing.Size(104, 20)
        optUnderarmSeam5.TabIndex = 7
        optUnderarmSeam5.TabStop = False
        optUnderarmSeam5.Tag = "5"
        '
        'optUnderarmSeam4
        '
        optUnderarmSeam4.Enabled = False
        optUnderarmSeam4.Location = New System.Drawing.Point(10, 81)
        optUnderarmSeam4.Name = "optUnderarmSeam4"
        optUnderarmSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optUnderarmSeam4.Properties.Appearance.Options.UseFont = True
        optUnderarmSeam4.Properties.Caption = "Wrist Dart"
        optUnderarmSeam4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optUnderarmSeam4.Properties.RadioGroupIndex = 1
        optUnderarmSeam4.Size = New System.Drawing.Size(104, 20)
        optUnderarmSeam4.TabIndex = 6
        optUnderarmSeam4.TabStop = False
        optUnderarmSeam4.Tag = "4"
        '
        'optUnderarmSeam3
        '
        optUnderarmSeam3.Enabled = False
        optUnderarmSeam3.Location = New System.Drawing.Point(10, 56)
        optUnderarmSeam3.Name = "optUnderarmSeam3"
        optUnderarmSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optUnderarmSeam3.Properties.Appearance.Options.UseFont = True
        optUnderarmSeam3.Properties.Caption = "Curved"
        optUnderarmSeam3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optUnderarmSeam3.Properties.RadioGroupIndex = 1
        optUnderarmSeam3.Size = New System.Drawing.Size(104, 20)
    End Sub
End Class
