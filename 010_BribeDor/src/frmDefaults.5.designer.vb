Partial Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefaults))
        Me.cmbSleeveThreeHem.Location = New System.Drawing.Point(188, 111)
        Me.cmbSleeveThreeHem.Name = "cmbSleeveThreeHem"
        Me.cmbSleeveThreeHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveThreeHem.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveThreeHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveThreeHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveThreeHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveThreeHem.Properties.DropDownRows = 15
        Me.cmbSleeveThreeHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveThreeHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveThreeHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveThreeHem.TabIndex = 39
        Me.cmbSleeveElbowHem.Location = New System.Drawing.Point(188, 82)
        Me.cmbSleeveElbowHem.Name = "cmbSleeveElbowHem"
        Me.cmbSleeveElbowHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowHem.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowHem.Properties.DropDownRows = 15
        Me.cmbSleeveElbowHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveElbowHem.TabIndex = 35
        Me.cmbSleeveShortHem.Location = New System.Drawing.Point(188, 51)
        Me.cmbSleeveShortHem.Name = "cmbSleeveShortHem"
        Me.cmbSleeveShortHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveShortHem.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveShortHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveShortHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveShortHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveShortHem.Properties.DropDownRows = 15
        Me.cmbSleeveShortHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveShortHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveShortHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveShortHem.TabIndex = 34
        Me.cmbSleeveWristHem.Location = New System.Drawing.Point(188, 142)
        Me.cmbSleeveWristHem.Name = "cmbSleeveWristHem"
        Me.cmbSleeveWristHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveWristHem.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveWristHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveWristHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveWristHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveWristHem.Properties.DropDownRows = 15
        Me.cmbSleeveWristHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveWristHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveWristHem.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveWristHem.TabIndex = 33
        Me.cmbSleeveWrist.Location = New System.Drawing.Point(104, 142)
        Me.cmbSleeveWrist.Name = "cmbSleeveWrist"
        Me.cmbSleeveWrist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveWrist.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveWrist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveWrist.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveWrist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveWrist.Properties.DropDownRows = 15
        Me.cmbSleeveWrist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveWrist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveWrist.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveWrist.TabIndex = 32
        Me.cmbSleeveThree.Location = New System.Drawing.Point(104, 111)
        Me.cmbSleeveThree.Name = "cmbSleeveThree"
        Me.cmbSleeveThree.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveThree.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveThree.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveThree.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveThree.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveThree.Properties.DropDownRows = 15
        Me.cmbSleeveThree.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveThree.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveThree.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveThree.TabIndex = 31
        Me.cmbSleeveElbowLen.Location = New System.Drawing.Point(104, 83)
        Me.cmbSleeveElbowLen.Name = "cmbSleeveElbowLen"
        Me.cmbSleeveElbowLen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowLen.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowLen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowLen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowLen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowLen.Properties.DropDownRows = 15
        Me.cmbSleeveElbowLen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowLen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowLen.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveElbowLen.TabIndex = 30
        Me.cmbSleeveShort.Location = New System.Drawing.Point(104, 52)
        Me.cmbSleeveShort.Name = "cmbSleeveShort"
        Me.cmbSleeveShort.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveShort.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveShort.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveShort.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveShort.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveShort.Properties.DropDownRows = 15
        Me.cmbSleeveShort.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveShort.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveShort.Size = New System.Drawing.Size(62, 22)
        Me.cmbSleeveShort.TabIndex = 22
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.XtraScrollableControl9)
        Me.GroupControl9.Location = New System.Drawing.Point(306, 26)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(273, 208)
        Me.GroupControl9.TabIndex = 44
        Me.GroupControl9.Text = "Pant Length/Hem Settings"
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
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(269, 184)
        Me.XtraScrollableControl9.TabIndex = 0
        Me.optPantLength5.Location = New System.Drawing.Point(15, 146)
        Me.optPantLength5.Name = "optPantLength5"
        Me.optPantLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength5.Properties.Appearance.Options.UseFont = True
        Me.optPantLength5.Properties.Caption = "Pant"
        Me.optPantLength5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength5.Properties.RadioGroupIndex = 1
        Me.optPantLength5.Size = New System.Drawing.Size(87, 19)
        Me.optPantLength5.TabIndex = 4
        Me.optPantLength5.TabStop = False
        Me.optPantLength5.Tag = "5"
        Me.cmbPantAnkleHem.Location = New System.Drawing.Point(186, 147)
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
        Me.optPantLength4.Location = New System.Drawing.Point(15, 122)
        Me.optPantLength4.Name = "optPantLength4"
        Me.optPantLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength4.Properties.Appearance.Options.UseFont = True
        Me.optPantLength4.Properties.Caption = "Capri"
        Me.optPantLength4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength4.Properties.RadioGroupIndex = 1
        Me.optPantLength4.Size = New System.Drawing.Size(87, 19)
        Me.optPantLength4.TabIndex = 3
        Me.optPantLength4.TabStop = False
        Me.optPantLength4.Tag = "4"
        Me.optPantLength3.Location = New System.Drawing.Point(15, 98)
        Me.optPantLength3.Name = "optPantLength3"
        Me.optPantLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength3.Properties.Appearance.Options.UseFont = True
        Me.optPantLength3.Properties.Caption = "Knee"
        Me.optPantLength3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength3.Properties.RadioGroupIndex = 1
        Me.optPantLength3.Size = New System.Drawing.Size(87, 19)
        Me.optPantLength3.TabIndex = 2
        Me.optPantLength3.TabStop = False
        Me.optPantLength3.Tag = "3"
        Me.cmbPantAnkle.Location = New System.Drawing.Point(106, 146)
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
        Me.optPantLength2.Location = New System.Drawing.Point(15, 74)
        Me.optPantLength2.Name = "optPantLength2"
        Me.optPantLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength2.Properties.Appearance.Options.UseFont = True
        Me.optPantLength2.Properties.Caption = "Bermuda"
        Me.optPantLength2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength2.Properties.RadioGroupIndex = 1
        Me.optPantLength2.Size = New System.Drawing.Size(87, 19)
        Me.optPantLength2.TabIndex = 1
        Me.optPantLength2.TabStop = False
        Me.optPantLength2.Tag = "2"
        Me.optPantLength1.Location = New System.Drawing.Point(15, 50)
        Me.optPantLength1.Name = "optPantLength1"
        Me.optPantLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength1.Properties.Appearance.Options.UseFont = True
        Me.optPantLength1.Properties.Caption = "Shorts"
        Me.optPantLength1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength1.Properties.RadioGroupIndex = 1
        Me.optPantLength1.Size = New System.Drawing.Size(87, 19)
        Me.optPantLength1.TabIndex = 0
        Me.optPantLength1.TabStop = False
        Me.optPantLength1.Tag = "1"
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(184, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 34)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Hem Circum:"
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(103, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 34)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "Inseam Length:"
        Me.cmbPantKneeHem.Location = New System.Drawing.Point(186, 98)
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
        Me.cmbPantBermudaHem.Location = New System.Drawing.Point(186, 74)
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
        Me.cmbPantShortsHem.Location = New System.Drawing.Point(186, 50)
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
        Me.cmbPantCapriHem.Location = New System.Drawing.Point(186, 123)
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
        Me.cmbPantCapri.Location = New System.Drawing.Point(106, 122)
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
        Me.cmbPantKnee.Location = New System.Drawing.Point(106, 98)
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
        Me.cmbPantBermuda.Location = New System.Drawing.Point(106, 74)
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
        Me.cmbPantShorts.Location = New System.Drawing.Point(106, 50)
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
        Me.tabOverlay.Controls.Add(Me.cmbShoulderLength)
        Me.tabOverlay.Controls.Add(Me.LabelControl36)
        Me.tabOverlay.Controls.Add(Me.LabelControl35)
        Me.tabOverlay.Controls.Add(Me.GroupControl4)
        Me.tabOverlay.Controls.Add(Me.GroupControl3)
        Me.tabOverlay.Controls.Add(Me.GroupControl1)
        Me.tabOverlay.ImageOptions.Image = CType(resources.GetObject("tabOverlay.ImageOptions.Image"), System.Drawing.Image)
        Me.tabOverlay.Name = "tabOverlay"
        Me.tabOverlay.Size = New System.Drawing.Size(746, 554)
        Me.tabOverlay.Text = "Overlay"
        Me.cmbShoulderLength.Location = New System.Drawing.Point(495, 100)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShoulderLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderLength.Properties.DropDownRows = 15
        Me.cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderLength.Size = New System.Drawing.Size(52, 22)
        Me.cmbShoulderLength.TabIndex = 33
        Me.cmbShoulderLength.Visible = False
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl36.Location = New System.Drawing.Point(21, 44)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(417, 16)
        Me.LabelControl36.TabIndex = 64
        Me.LabelControl36.Text = "They are only used to draft and display the red sloper overlay."
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl35.Location = New System.Drawing.Point(21, 23)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(413, 16)
        Me.LabelControl35.TabIndex = 63
        Me.LabelControl35.Text = "These overlay settings are not used to draft the fit garments."
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl4.Location = New System.Drawing.Point(21, 81)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(227, 74)
        Me.GroupControl4.TabIndex = 58
        Me.GroupControl4.Text = "Sheath Overlay Settings"
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.Label6)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbShellLength)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(223, 50)
        Me.XtraScrollableControl3.TabIndex = 0
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 14)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Cb/Hem Length:"
        Me.cmbShellLength.Location = New System.Drawing.Point(139, 17)
        Me.cmbShellLength.Name = "cmbShellLength"
        Me.cmbShellLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShellLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellLength.Properties.DropDownRows = 15
        Me.cmbShellLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellLength.Size = New System.Drawing.Size(73, 22)
        Me.cmbShellLength.TabIndex = 52
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl3.Location = New System.Drawing.Point(268, 81)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(206, 188)
        Me.GroupControl3.TabIndex = 57
        Me.GroupControl3.Text = "Pant Overlay Settings"
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShellKneeWidth)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShellPantHemCir)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl2.Controls.Add(Me.Label5)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl98)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShellKneeDepth)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShellPantLength)
        Me.XtraScrollableControl2.Controls.Add(Me.Label4)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(202, 164)
        Me.XtraScrollableControl2.TabIndex = 0
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(13, 79)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(153, 2)
        Me.LabelControl7.TabIndex = 38
        Me.cmbShellKneeWidth.Location = New System.Drawing.Point(117, 16)
        Me.cmbShellKneeWidth.Name = "cmbShellKneeWidth"
        Me.cmbShellKneeWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellKneeWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbShellKneeWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellKneeWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellKneeWidth.Properties.DropDownRows = 15
        Me.cmbShellKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellKneeWidth.Size = New System.Drawing.Size(73, 22)
        Me.cmbShellKneeWidth.TabIndex = 52
        Me.cmbShellPantHemCir.Location = New System.Drawing.Point(117, 124)
        Me.cmbShellPantHemCir.Name = "cmbShellPantHemCir"
        Me.cmbShellPantHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellPantHemCir.Properties.Appearance.Options.UseFont = True
        Me.cmbShellPantHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellPantHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellPantHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellPantHemCir.Properties.DropDownRows = 15
        Me.cmbShellPantHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellPantHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellPantHemCir.Size = New System.Drawing.Size(73, 22)
        Me.cmbShellPantHemCir.TabIndex = 44
        Me.LabelControl96.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl96.Appearance.Options.UseFont = True
        Me.LabelControl96.Location = New System.Drawing.Point(11, 48)
        Me.LabelControl96.Name = "LabelControl96"
        Me.LabelControl96.Size = New System.Drawing.Size(79, 14)
        Me.LabelControl96.TabIndex = 51
        Me.LabelControl96.Text = "Knee Depth:"
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 14)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Inseam Length:"
        Me.LabelControl98.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl98.Appearance.Options.UseFont = True
        Me.LabelControl98.Location = New System.Drawing.Point(11, 19)
        Me.LabelControl98.Name = "LabelControl98"
        Me.LabelControl98.Size = New System.Drawing.Size(78, 14)
        Me.LabelControl98.TabIndex = 50
        Me.LabelControl98.Text = "Knee Width:"
        Me.cmbShellKneeDepth.Location = New System.Drawing.Point(117, 47)
        Me.cmbShellKneeDepth.Name = "cmbShellKneeDepth"
        Me.cmbShellKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellKneeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbShellKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellKneeDepth.Properties.DropDownRows = 15
        Me.cmbShellKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellKneeDepth.Size = New System.Drawing.Size(73, 22)
        Me.cmbShellKneeDepth.TabIndex = 53
        Me.cmbShellPantLength.Location = New System.Drawing.Point(117, 96)
        Me.cmbShellPantLength.Name = "cmbShellPantLength"
        Me.cmbShellPantLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellPantLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShellPantLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellPantLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellPantLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellPantLength.Properties.DropDownRows = 15
        Me.cmbShellPantLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellPantLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellPantLength.Size = New System.Drawing.Size(73, 22)
        Me.cmbShellPantLength.TabIndex = 43
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 14)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Hem Circum:"
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
