Partial Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.cmbSleeveShort.Properties.DropDownRows = 15
        Me.cmbSleeveShort.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveShort.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveShort.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveShort.TabIndex = 22
        '
        'GroupControl16
        '
        Me.GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl16.Appearance.Options.UseBackColor = True
        Me.GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl16.AppearanceCaption.Options.UseFont = True
        Me.GroupControl16.Controls.Add(Me.XtraScrollableControl17)
        Me.GroupControl16.Location = New System.Drawing.Point(321, 22)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(230, 224)
        Me.GroupControl16.TabIndex = 46
        Me.GroupControl16.Text = "Sheath Length Settings"
        '
        'XtraScrollableControl17
        '
        Me.XtraScrollableControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl17.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl17.Controls.Add(Me.Label12)
        Me.XtraScrollableControl17.Controls.Add(Me.optSheathLength6)
        Me.XtraScrollableControl17.Controls.Add(Me.optSheathLength5)
        Me.XtraScrollableControl17.Controls.Add(Me.optSheathLength4)
        Me.XtraScrollableControl17.Controls.Add(Me.cmbSheathBlouse)
        Me.XtraScrollableControl17.Controls.Add(Me.cmbSheathFloor)
        Me.XtraScrollableControl17.Controls.Add(Me.optSheathLength3)
        Me.XtraScrollableControl17.Controls.Add(Me.cmbSheathMaxi)
        Me.XtraScrollableControl17.Controls.Add(Me.optSheathLength2)
        Me.XtraScrollableControl17.Controls.Add(Me.cmbSheathMidi)
        Me.XtraScrollableControl17.Controls.Add(Me.optSheathLength1)
        Me.XtraScrollableControl17.Controls.Add(Me.cmbSheathKnee)
        Me.XtraScrollableControl17.Controls.Add(Me.cmbSheathMini)
        Me.XtraScrollableControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl17.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl17.Name = "XtraScrollableControl17"
        Me.XtraScrollableControl17.Size = New System.Drawing.Size(226, 199)
        Me.XtraScrollableControl17.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(139, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 14)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Length:"
        '
        'optSheathLength6
        '
        Me.optSheathLength6.Location = New System.Drawing.Point(17, 162)
        Me.optSheathLength6.Name = "optSheathLength6"
        Me.optSheathLength6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength6.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength6.Properties.Caption = "Floor"
        Me.optSheathLength6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength6.Properties.RadioGroupIndex = 1
        Me.optSheathLength6.Size = New System.Drawing.Size(106, 19)
        Me.optSheathLength6.TabIndex = 5
        Me.optSheathLength6.TabStop = False
        Me.optSheathLength6.Tag = "6"
        '
        'optSheathLength5
        '
        Me.optSheathLength5.Location = New System.Drawing.Point(17, 136)
        Me.optSheathLength5.Name = "optSheathLength5"
        Me.optSheathLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength5.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength5.Properties.Caption = "Maxi"
        Me.optSheathLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength5.Properties.RadioGroupIndex = 1
        Me.optSheathLength5.Size = New System.Drawing.Size(106, 19)
        Me.optSheathLength5.TabIndex = 4
        Me.optSheathLength5.TabStop = False
        Me.optSheathLength5.Tag = "5"
        '
        'optSheathLength4
        '
        Me.optSheathLength4.Location = New System.Drawing.Point(17, 110)
        Me.optSheathLength4.Name = "optSheathLength4"
        Me.optSheathLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength4.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength4.Properties.Caption = "Midi"
        Me.optSheathLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength4.Properties.RadioGroupIndex = 1
        Me.optSheathLength4.Size = New System.Drawing.Size(106, 19)
        Me.optSheathLength4.TabIndex = 3
        Me.optSheathLength4.TabStop = False
        Me.optSheathLength4.Tag = "4"
        '
        'cmbSheathBlouse
        '
        Me.cmbSheathBlouse.Location = New System.Drawing.Point(142, 32)
        Me.cmbSheathBlouse.Name = "cmbSheathBlouse"
        Me.cmbSheathBlouse.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathBlouse.Properties.Appearance.Options.UseFont = True
        Me.cmbSheathBlouse.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathBlouse.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSheathBlouse.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSheathBlouse.Properties.DropDownRows = 15
        Me.cmbSheathBlouse.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSheathBlouse.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSheathBlouse.Size = New System.Drawing.Size(62, 22)
        Me.cmbSheathBlouse.TabIndex = 35
        '
        'cmbSheathFloor
        '
        Me.cmbSheathFloor.Location = New System.Drawing.Point(141, 162)
        Me.cmbSheathFloor.Name = "cmbSheathFloor"
        Me.cmbSheathFloor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathFloor.Properties.Appearance.Options.UseFont = True
        Me.cmbSheathFloor.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathFloor.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSheathFloor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSheathFloor.Properties.DropDownRows = 15
        Me.cmbSheathFloor.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSheathFloor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSheathFloor.Size = New System.Drawing.Size(63, 22)
        Me.cmbSheathFloor.TabIndex = 34
        '
        'optSheathLength3
        '
        Me.optSheathLength3.Location = New System.Drawing.Point(17, 85)
        Me.optSheathLength3.Name = "optSheathLength3"
        Me.optSheathLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength3.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength3.Properties.Caption = "Knee"
        Me.optSheathLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength3.Properties.RadioGroupIndex = 1
        Me.optSheathLength3.Size = New System.Drawing.Size(106, 19)
        Me.optSheathLength3.TabIndex = 2
        Me.optSheathLength3.TabStop = False
        Me.optSheathLength3.Tag = "3"
        '
        'cmbSheathMaxi
        '
        Me.cmbSheathMaxi.Location = New System.Drawing.Point(141, 135)
        Me.cmbSheathMaxi.Name = "cmbSheathMaxi"
        Me.cmbSheathMaxi.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathMaxi.Properties.Appearance.Options.UseFont = True
        Me.cmbSheathMaxi.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathMaxi.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSheathMaxi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSheathMaxi.Properties.DropDownRows = 15
        Me.cmbSheathMaxi.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSheathMaxi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSheathMaxi.Size = New System.Drawing.Size(63, 22)
        Me.cmbSheathMaxi.TabIndex = 32
        '
        'optSheathLength2
        '
        Me.optSheathLength2.Location = New System.Drawing.Point(17, 59)
        Me.optSheathLength2.Name = "optSheathLength2"
        Me.optSheathLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength2.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength2.Properties.Caption = "Mini"
        Me.optSheathLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength2.Properties.RadioGroupIndex = 1
        Me.optSheathLength2.Size = New System.Drawing.Size(106, 19)
        Me.optSheathLength2.TabIndex = 1
        Me.optSheathLength2.TabStop = False
        Me.optSheathLength2.Tag = "2"
        '
        'cmbSheathMidi
        '
        Me.cmbSheathMidi.Location = New System.Drawing.Point(141, 109)
        Me.cmbSheathMidi.Name = "cmbSheathMidi"
        Me.cmbSheathMidi.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathMidi.Properties.Appearance.Options.UseFont = True
        Me.cmbSheathMidi.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathMidi.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSheathMidi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSheathMidi.Properties.DropDownRows = 15
        Me.cmbSheathMidi.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSheathMidi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSheathMidi.Size = New System.Drawing.Size(63, 22)
        Me.cmbSheathMidi.TabIndex = 31
        '
        'optSheathLength1
        '
        Me.optSheathLength1.Location = New System.Drawing.Point(16, 33)
        Me.optSheathLength1.Name = "optSheathLength1"
        Me.optSheathLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength1.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength1.Properties.Caption = "Short/Blouse"
        Me.optSheathLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength1.Properties.RadioGroupIndex = 1
        Me.optSheathLength1.Size = New System.Drawing.Size(107, 19)
        Me.optSheathLength1.TabIndex = 0
        Me.optSheathLength1.TabStop = False
        Me.optSheathLength1.Tag = "1"
        '
        'cmbSheathKnee
        '
        Me.cmbSheathKnee.Location = New System.Drawing.Point(141, 84)
        Me.cmbSheathKnee.Name = "cmbSheathKnee"
        Me.cmbSheathKnee.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathKnee.Properties.Appearance.Options.UseFont = True
        Me.cmbSheathKnee.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathKnee.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSheathKnee.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSheathKnee.Properties.DropDownRows = 15
        Me.cmbSheathKnee.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSheathKnee.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSheathKnee.Size = New System.Drawing.Size(63, 22)
        Me.cmbSheathKnee.TabIndex = 30
        '
        'cmbSheathMini
        '
        Me.cmbSheathMini.Location = New System.Drawing.Point(141, 58)
        Me.cmbSheathMini.Name = "cmbSheathMini"
        Me.cmbSheathMini.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathMini.Properties.Appearance.Options.UseFont = True
        Me.cmbSheathMini.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSheathMini.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSheathMini.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSheathMini.Properties.DropDownRows = 15
        Me.cmbSheathMini.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSheathMini.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSheathMini.Size = New System.Drawing.Size(63, 22)
        Me.cmbSheathMini.TabIndex = 22
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.XtraScrollableControl9)
        Me.GroupControl9.Location = New System.Drawing.Point(19, 254)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(275, 212)
        Me.GroupControl9.TabIndex = 44
        Me.GroupControl9.Text = "Pant Length/Hem Settings"
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.optPantLength5)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantAnkleHem)
        Me.XtraScrollableControl9.Controls.Add(Me.optPantLength4)
        Me.XtraScrollableControl9.Controls.Add(Me.optPantLength3)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantAnkle)
        Me.XtraScrollableControl9.Controls.Add(Me.optPantLength2)
        Me.XtraScrollableControl9.Controls.Add(Me.optPantLength1)
        Me.XtraScrollableControl9.Controls.Add(Me.Label9)
        Me.XtraScrollableControl9.Controls.Add(Me.Label10)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantKneeHem)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantBermudaHem)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantShortsHem)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantCapriHem)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantCapri)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantKnee)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantBermuda)
        Me.XtraScrollableControl9.Controls.Add(Me.cmbPantShorts)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(271, 187)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'optPantLength5
        '
        Me.optPantLength5.Location = New System.Drawing.Point(13, 150)
        Me.optPantLength5.Name = "optPantLength5"
        Me.optPantLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength5.Properties.Appearance.Options.UseFont = True
        Me.optPantLength5.Properties.Caption = "Pant"
        Me.optPantLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength5.Properties.RadioGroupIndex = 1
        Me.optPantLength5.Size = New System.Drawing.Size(75, 19)
        Me.optPantLength5.TabIndex = 4
        Me.optPantLength5.TabStop = False
        Me.optPantLength5.Tag = "5"
        '
        'cmbPantAnkleHem
        '
        Me.cmbPantAnkleHem.Location = New System.Drawing.Point(194, 151)
        Me.cmbPantAnkleHem.Name = "cmbPantAnkleHem"
        Me.cmbPantAnkleHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantAnkleHem.Properties.Appearance.Options.UseFont = True
        Me.cmbPantAnkleHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantAnkleHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantAnkleHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantAnkleHem.Properties.DropDownRows = 15
        Me.cmbPantAnkleHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantAnkleHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantAnkleHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantAnkleHem.TabIndex = 44
        '
        'optPantLength4
        '
        Me.optPantLength4.Location = New System.Drawing.Point(13, 124)
        Me.optPantLength4.Name = "optPantLength4"
        Me.optPantLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength4.Properties.Appearance.Options.UseFont = True
        Me.optPantLength4.Properties.Caption = "Capri"
        Me.optPantLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength4.Properties.RadioGroupIndex = 1
        Me.optPantLength4.Size = New System.Drawing.Size(75, 19)
        Me.optPantLength4.TabIndex = 3
        Me.optPantLength4.TabStop = False
        Me.optPantLength4.Tag = "4"
        '
        'optPantLength3
        '
        Me.optPantLength3.Location = New System.Drawing.Point(13, 98)
        Me.optPantLength3.Name = "optPantLength3"
        Me.optPantLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength3.Properties.Appearance.Options.UseFont = True
        Me.optPantLength3.Properties.Caption = "Knee"
        Me.optPantLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength3.Properties.RadioGroupIndex = 1
        Me.optPantLength3.Size = New System.Drawing.Size(75, 19)
        Me.optPantLength3.TabIndex = 2
        Me.optPantLength3.TabStop = False
        Me.optPantLength3.Tag = "3"
        '
        'cmbPantAnkle
        '
        Me.cmbPantAnkle.Location = New System.Drawing.Point(107, 150)
        Me.cmbPantAnkle.Name = "cmbPantAnkle"
        Me.cmbPantAnkle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantAnkle.Properties.Appearance.Options.UseFont = True
        Me.cmbPantAnkle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantAnkle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantAnkle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantAnkle.Properties.DropDownRows = 15
        Me.cmbPantAnkle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantAnkle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantAnkle.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantAnkle.TabIndex = 43
        '
        'optPantLength2
        '
        Me.optPantLength2.Location = New System.Drawing.Point(13, 73)
        Me.optPantLength2.Name = "optPantLength2"
        Me.optPantLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength2.Properties.Appearance.Options.UseFont = True
        Me.optPantLength2.Properties.Caption = "Bermuda"
        Me.optPantLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength2.Properties.RadioGroupIndex = 1
        Me.optPantLength2.Size = New System.Drawing.Size(80, 19)
        Me.optPantLength2.TabIndex = 1
        Me.optPantLength2.TabStop = False
        Me.optPantLength2.Tag = "2"
        '
        'optPantLength1
        '
        Me.optPantLength1.Location = New System.Drawing.Point(13, 47)
        Me.optPantLength1.Name = "optPantLength1"
        Me.optPantLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength1.Properties.Appearance.Options.UseFont = True
        Me.optPantLength1.Properties.Caption = "Shorts"
        Me.optPantLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength1.Properties.RadioGroupIndex = 1
        Me.optPantLength1.Size = New System.Drawing.Size(80, 19)
        Me.optPantLength1.TabIndex = 0
        Me.optPantLength1.TabStop = False
        Me.optPantLength1.Tag = "1"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(194, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 34)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Hem Circum:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(107, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 34)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "Inseam Length:"
        '
        'cmbPantKneeHem
        '
        Me.cmbPantKneeHem.Location = New System.Drawing.Point(194, 99)
        Me.cmbPantKneeHem.Name = "cmbPantKneeHem"
        Me.cmbPantKneeHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantKneeHem.Properties.Appearance.Options.UseFont = True
        Me.cmbPantKneeHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantKneeHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantKneeHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantKneeHem.Properties.DropDownRows = 15
        Me.cmbPantKneeHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantKneeHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantKneeHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantKneeHem.TabIndex = 39
        '
        'cmbPantBermudaHem
        '
        Me.cmbPantBermudaHem.Location = New System.Drawing.Point(194, 73)
        Me.cmbPantBermudaHem.Name = "cmbPantBermudaHem"
        Me.cmbPantBermudaHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantBermudaHem.Properties.Appearance.Options.UseFont = True
        Me.cmbPantBermudaHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantBermudaHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantBermudaHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantBermudaHem.Properties.DropDownRows = 15
        Me.cmbPantBermudaHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantBermudaHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantBermudaHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantBermudaHem.TabIndex = 35
        '
        'cmbPantShortsHem
        '
        Me.cmbPantShortsHem.Location = New System.Drawing.Point(194, 47)
        Me.cmbPantShortsHem.Name = "cmbPantShortsHem"
        Me.cmbPantShortsHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantShortsHem.Properties.Appearance.Options.UseFont = True
        Me.cmbPantShortsHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantShortsHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantShortsHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantShortsHem.Properties.DropDownRows = 15
        Me.cmbPantShortsHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantShortsHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantShortsHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantShortsHem.TabIndex = 34
        '
        'cmbPantCapriHem
        '
        Me.cmbPantCapriHem.Location = New System.Drawing.Point(194, 124)
        Me.cmbPantCapriHem.Name = "cmbPantCapriHem"
        Me.cmbPantCapriHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantCapriHem.Properties.Appearance.Options.UseFont = True
        Me.cmbPantCapriHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantCapriHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantCapriHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantCapriHem.Properties.DropDownRows = 15
        Me.cmbPantCapriHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantCapriHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantCapriHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantCapriHem.TabIndex = 33
        '
        'cmbPantCapri
        '
        Me.cmbPantCapri.Location = New System.Drawing.Point(107, 124)
        Me.cmbPantCapri.Name = "cmbPantCapri"
        Me.cmbPantCapri.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantCapri.Properties.Appearance.Options.UseFont = True
        Me.cmbPantCapri.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantCapri.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantCapri.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantCapri.Properties.DropDownRows = 15
        Me.cmbPantCapri.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantCapri.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantCapri.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantCapri.TabIndex = 32
        '
        'cmbPantKnee
        '
        Me.cmbPantKnee.Location = New System.Drawing.Point(107, 98)
        Me.cmbPantKnee.Name = "cmbPantKnee"
        Me.cmbPantKnee.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantKnee.Properties.Appearance.Options.UseFont = True
        Me.cmbPantKnee.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantKnee.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantKnee.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantKnee.Properties.DropDownRows = 15
        Me.cmbPantKnee.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantKnee.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantKnee.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantKnee.TabIndex = 31
        '
        'cmbPantBermuda
        '
        Me.cmbPantBermuda.Location = New System.Drawing.Point(107, 73)
        Me.cmbPantBermuda.Name = "cmbPantBermuda"
        Me.cmbPantBermuda.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantBermuda.Properties.Appearance.Options.UseFont = True
        Me.cmbPantBermuda.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantBermuda.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantBermuda.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantBermuda.Properties.DropDownRows = 15
        Me.cmbPantBermuda.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantBermuda.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantBermuda.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantBermuda.TabIndex = 30
        '
        'cmbPantShorts
        '
        Me.cmbPantShorts.Location = New System.Drawing.Point(107, 47)
        Me.cmbPantShorts.Name = "cmbPantShorts"
        Me.cmbPantShorts.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantShorts.Properties.Appearance.Options.UseFont = True
        Me.cmbPantShorts.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantShorts.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantShorts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantShorts.Properties.DropDownRows = 15
        Me.cmbPantShorts.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantShorts.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantShorts.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantShorts.TabIndex = 22
        '
        'GroupControl12
        '
        Me.GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl12.Appearance.Options.UseBackColor = True
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.XtraScrollableControl16)
        Me.GroupControl12.Location = New System.Drawing.Point(321, 254)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(230, 212)
        Me.GroupControl12.TabIndex = 45
        Me.GroupControl12.Text = "Skirt Length Settings"
        '
        'XtraScrollableControl16
        '
        Me.XtraScrollableControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl16.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl16.Controls.Add(Me.Label11)
        Me.XtraScrollableControl16.Controls.Add(Me.optSkirtLength5)
        Me.XtraScrollableControl16.Controls.Add(Me.cmbSkirtFloor)
        Me.XtraScrollableControl16.Controls.Add(Me.optSkirtLength4)
        Me.XtraScrollableControl16.Controls.Add(Me.optSkirtLength3)
        Me.XtraScrollableControl16.Controls.Add(Me.optSkirtLength2)
        Me.XtraScrollableControl16.Controls.Add(Me.cmbSkirtMaxi)
        Me.XtraScrollableControl16.Controls.Add(Me.optSkirtLength1)
        Me.XtraScrollableControl16.Controls.Add(Me.cmbSkirtMidi)
        Me.XtraScrollableControl16.Controls.Add(Me.cmbSkirtKnee)
        Me.XtraScrollableControl16.Controls.Add(Me.cmbSkirtMini)
        Me.XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl16.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl16.Name = "XtraScrollableControl16"
        Me.XtraScrollableControl16.Size = New System.Drawing.Size(226, 187)
        Me.XtraScrollableControl16.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(139, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 17)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Length:"
        '
        'optSkirtLength5
        '
        Me.optSkirtLength5.Location = New System.Drawing.Point(17, 142)
        Me.optSkirtLength5.Name = "optSkirtLength5"
        Me.optSkirtLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength5.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength5.Properties.Caption = "Floor"
        Me.optSkirtLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength5.Properties.RadioGroupIndex = 1
        Me.optSkirtLength5.Size = New System.Drawing.Size(69, 19)
        Me.optSkirtLength5.TabIndex = 4
        Me.optSkirtLength5.TabStop = False
        Me.optSkirtLength5.Tag = "5"
        '
        'cmbSkirtFloor
        '
        Me.cmbSkirtFloor.Location = New System.Drawing.Point(141, 143)
        Me.cmbSkirtFloor.Name = "cmbSkirtFloor"
        Me.cmbSkirtFloor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtFloor.Properties.Appearance.Options.UseFont = True
        Me.cmbSkirtFloor.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtFloor.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkirtFloor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtFloor.Properties.DropDownRows = 15
        Me.cmbSkirtFloor.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSkirtFloor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSkirtFloor.Size = New System.Drawing.Size(62, 22)
        Me.cmbSkirtFloor.TabIndex = 34
        '
        'optSkirtLength4
        '
        Me.optSkirtLength4.Location = New System.Drawing.Point(17, 116)
        Me.optSkirtLength4.Name = "optSkirtLength4"
        Me.optSkirtLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength4.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength4.Properties.Caption = "Maxi"
        Me.optSkirtLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength4.Properties.RadioGroupIndex = 1
        Me.optSkirtLength4.Size = New System.Drawing.Size(69, 19)
        Me.optSkirtLength4.TabIndex = 3
        Me.optSkirtLength4.TabStop = False
        Me.optSkirtLength4.Tag = "4"
        '
        'optSkirtLength3
        '
        Me.optSkirtLength3.Location = New System.Drawing.Point(17, 90)
        Me.optSkirtLength3.Name = "optSkirtLength3"
        Me.optSkirtLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength3.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength3.Properties.Caption = "Midi"
        Me.optSkirtLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength3.Properties.RadioGroupIndex = 1
        Me.optSkirtLength3.Size = New System.Drawing.Size(69, 19)
        Me.optSkirtLength3.TabIndex = 2
        Me.optSkirtLength3.TabStop = False
        Me.optSkirtLength3.Tag = "3"
        '
        'optSkirtLength2
        '
        Me.optSkirtLength2.Location = New System.Drawing.Point(17, 62)
        Me.optSkirtLength2.Name = "optSkirtLength2"
        Me.optSkirtLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength2.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength2.Properties.Caption = "Knee"
        Me.optSkirtLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength2.Properties.RadioGroupIndex = 1
        Me.optSkirtLength2.Size = New System.Drawing.Size(69, 19)
        Me.optSkirtLength2.TabIndex = 1
        Me.optSkirtLength2.TabStop = False
        Me.optSkirtLength2.Tag = "2"
        '
        'cmbSkirtMaxi
        '
        Me.cmbSkirtMaxi.Location = New System.Drawing.Point(141, 117)
        Me.cmbSkirtMaxi.Name = "cmbSkirtMaxi"
        Me.cmbSkirtMaxi.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtMaxi.Properties.Appearance.Options.UseFont = True
        Me.cmbSkirtMaxi.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtMaxi.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkirtMaxi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtMaxi.Properties.DropDownRows = 15
        Me.cmbSkirtMaxi.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSkirtMaxi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSkirtMaxi.Size = New System.Drawing.Size(62, 22)
        Me.cmbSkirtMaxi.TabIndex = 32
        '
        'optSkirtLength1
        '
        Me.optSkirtLength1.Location = New System.Drawing.Point(17, 38)
        Me.optSkirtLength1.Name = "optSkirtLength1"
        Me.optSkirtLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength1.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength1.Properties.Caption = "Mini"
        Me.optSkirtLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength1.Properties.RadioGroupIndex = 1
        Me.optSkirtLength1.Size = New System.Drawing.Size(57, 19)
        Me.optSkirtLength1.TabIndex = 0
        Me.optSkirtLength1.TabStop = False
        Me.optSkirtLength1.Tag = "1"
        '
        'cmbSkirtMidi
        '
        Me.cmbSkirtMidi.Location = New System.Drawing.Point(141, 90)
        Me.cmbSkirtMidi.Name = "cmbSkirtMidi"
        Me.cmbSkirtMidi.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtMidi.Properties.Appearance.Options.UseFont = True
        Me.cmbSkirtMidi.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtMidi.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkirtMidi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtMidi.Properties.DropDownRows = 15
        Me.cmbSkirtMidi.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSkirtMidi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    End Sub

End Class
