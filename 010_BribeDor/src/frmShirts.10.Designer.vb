Partial Class frmShirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShirts))
'
'XtraScrollableControl45
'
Me.XtraScrollableControl45.Controls.Add(Me.cmbTummyAdj)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl27)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl39)
Me.XtraScrollableControl45.Controls.Add(Me.cmbPleatWidth)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl90)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl89)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl72)
Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderPoint)
Me.XtraScrollableControl45.Controls.Add(Me.cmbCasingWidth)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl102)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl71)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl103)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl64)
Me.XtraScrollableControl45.Controls.Add(Me.cmbCfExtension)
Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderLength)
Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderHeight)
Me.XtraScrollableControl45.Controls.Add(Me.cmbButton)
Me.XtraScrollableControl45.Controls.Add(Me.cmbArmhole)
Me.XtraScrollableControl45.Controls.Add(Me.cmbCbExtension)
Me.XtraScrollableControl45.Controls.Add(Me.cmbFlare)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl78)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl80)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl61)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl81)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl42)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl82)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl83)
Me.XtraScrollableControl45.Controls.Add(Me.LabelControl84)
Me.XtraScrollableControl45.Controls.Add(Me.cmbLength)
Me.XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
Me.XtraScrollableControl45.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.XtraScrollableControl45.Location = New System.Drawing.Point(2, 23)
Me.XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
Me.XtraScrollableControl45.Name = "XtraScrollableControl45"
Me.XtraScrollableControl45.Size = New System.Drawing.Size(212, 535)
Me.XtraScrollableControl45.TabIndex = 0
'
'cmbZipperType
'
Me.cmbZipperType.EditValue = "Centered"
Me.cmbZipperType.Location = New System.Drawing.Point(37, 412)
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
Me.cmbZipperType.TabIndex = 146
'
'cmbTummyAdj
'
Me.cmbTummyAdj.Location = New System.Drawing.Point(136, 93)
Me.cmbTummyAdj.Name = "cmbTummyAdj"
Me.cmbTummyAdj.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbTummyAdj.Properties.Appearance.Options.UseFont = True
Me.cmbTummyAdj.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
Me.cmbTummyAdj.Properties.AppearanceDropDown.Options.UseFont = True
Me.cmbTummyAdj.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cmbTummyAdj.Properties.DropDownRows = 15
Me.cmbTummyAdj.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
Me.cmbTummyAdj.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
Me.cmbTummyAdj.Size = New System.Drawing.Size(63, 22)
Me.cmbTummyAdj.TabIndex = 140
'
'LabelControl27
'
Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl27.Appearance.Options.UseFont = True
Me.LabelControl27.Location = New System.Drawing.Point(18, 384)
Me.LabelControl27.Name = "LabelControl27"
Me.LabelControl27.Size = New System.Drawing.Size(85, 16)
Me.LabelControl27.TabIndex = 145
Me.LabelControl27.Text = "Zipper Type:"
'
'LabelControl39
'
Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl39.Appearance.Options.UseFont = True
Me.LabelControl39.Location = New System.Drawing.Point(17, 96)
Me.LabelControl39.Name = "LabelControl39"
Me.LabelControl39.Size = New System.Drawing.Size(79, 16)
Me.LabelControl39.TabIndex = 139
Me.LabelControl39.Text = "Tummy Adj:"
'
'cmbPleatWidth
'
Me.cmbPleatWidth.Enabled = False
Me.cmbPleatWidth.Location = New System.Drawing.Point(137, 465)
Me.cmbPleatWidth.Name = "cmbPleatWidth"
Me.cmbPleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbPleatWidth.Properties.Appearance.Options.UseFont = True
Me.cmbPleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
Me.cmbPleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
Me.cmbPleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cmbPleatWidth.Properties.DropDownRows = 15
Me.cmbPleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
Me.cmbPleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
Me.cmbPleatWidth.Size = New System.Drawing.Size(63, 22)
Me.cmbPleatWidth.TabIndex = 113
'
'LabelControl90
'
Me.LabelControl90.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl90.Appearance.Options.UseFont = True
Me.LabelControl90.Location = New System.Drawing.Point(17, 468)
Me.LabelControl90.Name = "LabelControl90"
Me.LabelControl90.Size = New System.Drawing.Size(82, 16)
Me.LabelControl90.TabIndex = 112
Me.LabelControl90.Text = "Pleat Width:"
'
'LabelControl89
'
Me.LabelControl89.Appearance.BackColor = System.Drawing.Color.Gainsboro
Me.LabelControl89.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl89.Appearance.Options.UseBackColor = True
Me.LabelControl89.Appearance.Options.UseFont = True
Me.LabelControl89.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.LabelControl89.Location = New System.Drawing.Point(25, 447)
Me.LabelControl89.Name = "LabelControl89"
Me.LabelControl89.Size = New System.Drawing.Size(160, 2)
Me.LabelControl89.TabIndex = 111
'
'LabelControl72
'
Me.LabelControl72.Appearance.BackColor = System.Drawing.Color.Gainsboro
Me.LabelControl72.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl72.Appearance.Options.UseBackColor = True
Me.LabelControl72.Appearance.Options.UseFont = True
Me.LabelControl72.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.LabelControl72.Location = New System.Drawing.Point(25, 323)
Me.LabelControl72.Name = "LabelControl72"
Me.LabelControl72.Size = New System.Drawing.Size(160, 2)
Me.LabelControl72.TabIndex = 111
'
'cmbShoulderPoint
'
Me.cmbShoulderPoint.Location = New System.Drawing.Point(136, 204)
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
Me.cmbShoulderPoint.TabIndex = 138
'
'cmbCasingWidth
'
Me.cmbCasingWidth.Location = New System.Drawing.Point(137, 491)
Me.cmbCasingWidth.Name = "cmbCasingWidth"
Me.cmbCasingWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbCasingWidth.Properties.Appearance.Options.UseFont = True
Me.cmbCasingWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
Me.cmbCasingWidth.Properties.AppearanceDropDown.Options.UseFont = True
Me.cmbCasingWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cmbCasingWidth.Properties.DropDownRows = 15
Me.cmbCasingWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
Me.cmbCasingWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
Me.cmbCasingWidth.Size = New System.Drawing.Size(63, 22)
Me.cmbCasingWidth.TabIndex = 136
'
'LabelControl102
'
Me.LabelControl102.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl102.Appearance.Options.UseFont = True
Me.LabelControl102.Location = New System.Drawing.Point(17, 494)
Me.LabelControl102.Name = "LabelControl102"
Me.LabelControl102.Size = New System.Drawing.Size(92, 16)
Me.LabelControl102.TabIndex = 135
Me.LabelControl102.Text = "Casing Width:"
'
'LabelControl71
'
Me.LabelControl71.Appearance.BackColor = System.Drawing.Color.Gainsboro
Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl71.Appearance.Options.UseBackColor = True
Me.LabelControl71.Appearance.Options.UseFont = True
Me.LabelControl71.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.LabelControl71.Location = New System.Drawing.Point(23, 243)
Me.LabelControl71.Name = "LabelControl71"
Me.LabelControl71.Size = New System.Drawing.Size(160, 2)
Me.LabelControl71.TabIndex = 110
'
'LabelControl103
'
Me.LabelControl103.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl103.Appearance.Options.UseFont = True
Me.LabelControl103.Location = New System.Drawing.Point(16, 207)
Me.LabelControl103.Name = "LabelControl103"
Me.LabelControl103.Size = New System.Drawing.Size(101, 16)
Me.LabelControl103.TabIndex = 137
Me.LabelControl103.Text = "Shoulder Point:"
'
'LabelControl64
'
Me.LabelControl64.Appearance.BackColor = System.Drawing.Color.Gainsboro
Me.LabelControl64.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl64.Appearance.Options.UseBackColor = True
Me.LabelControl64.Appearance.Options.UseFont = True
Me.LabelControl64.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.LabelControl64.Location = New System.Drawing.Point(23, 135)
Me.LabelControl64.Name = "LabelControl64"
Me.LabelControl64.Size = New System.Drawing.Size(160, 2)
Me.LabelControl64.TabIndex = 109
'
'cmbCfExtension
'
Me.cmbCfExtension.Location = New System.Drawing.Point(136, 262)
Me.cmbCfExtension.Name = "cmbCfExtension"
Me.cmbCfExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbCfExtension.Properties.Appearance.Options.UseFont = True
Me.cmbCfExtension.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
Me.cmbCfExtension.Properties.AppearanceDropDown.Options.UseFont = True
Me.cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cmbCfExtension.Properties.DropDownRows = 15
Me.cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
Me.cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
Me.cmbCfExtension.Size = New System.Drawing.Size(63, 22)
Me.cmbCfExtension.TabIndex = 35
'
'cmbShoulderLength
'
Me.cmbShoulderLength.Location = New System.Drawing.Point(136, 178)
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
Me.cmbShoulderHeight.Location = New System.Drawing.Point(136, 152)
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
Me.cmbButton.Location = New System.Drawing.Point(137, 344)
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
Me.cmbArmhole.Location = New System.Drawing.Point(137, 67)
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
'cmbCbExtension
'
Me.cmbCbExtension.Location = New System.Drawing.Point(136, 288)
Me.cmbCbExtension.Name = "cmbCbExtension"
Me.cmbCbExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbCbExtension.Properties.Appearance.Options.UseFont = True
Me.cmbCbExtension.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
Me.cmbCbExtension.Properties.AppearanceDropDown.Options.UseFont = True
Me.cmbCbExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cmbCbExtension.Properties.DropDownRows = 15
Me.cmbCbExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
Me.cmbCbExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
Me.cmbCbExtension.Size = New System.Drawing.Size(63, 22)
Me.cmbCbExtension.TabIndex = 30
'
'cmbFlare
'
Me.cmbFlare.Enabled = False
Me.cmbFlare.Location = New System.Drawing.Point(137, 40)
Me.cmbFlare.Name = "cmbFlare"
Me.cmbFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbFlare.Properties.Appearance.Options.UseFont = True
Me.cmbFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
Me.cmbFlare.Properties.AppearanceDropDown.Options.UseFont = True
Me.cmbFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cmbFlare.Properties.DropDownRows = 15
Me.cmbFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
Me.cmbFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
Me.cmbFlare.Size = New System.Drawing.Size(63, 22)
Me.cmbFlare.TabIndex = 30
'
'LabelControl78
'
Me.LabelControl78.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl78.Appearance.Options.UseFont = True
Me.LabelControl78.Location = New System.Drawing.Point(16, 265)
Me.LabelControl78.Name = "LabelControl78"
Me.LabelControl78.Size = New System.Drawing.Size(88, 16)
Me.LabelControl78.TabIndex = 29
Me.LabelControl78.Text = "Cf Extension:"
'
'LabelControl80
'
Me.LabelControl80.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl80.Appearance.Options.UseFont = True
Me.LabelControl80.Location = New System.Drawing.Point(16, 181)
Me.LabelControl80.Name = "LabelControl80"
Me.LabelControl80.Size = New System.Drawing.Size(113, 16)
Me.LabelControl80.TabIndex = 27
Me.LabelControl80.Text = "Shoulder Length:"
'
'LabelControl61
'
Me.LabelControl61.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl61.Appearance.Options.UseFont = True
Me.LabelControl61.Location = New System.Drawing.Point(17, 347)
Me.LabelControl61.Name = "LabelControl61"
Me.LabelControl61.Size = New System.Drawing.Size(82, 16)
Me.LabelControl61.TabIndex = 25
Me.LabelControl61.Text = "Button Size:"
'
'LabelControl81
'
Me.LabelControl81.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl81.Appearance.Options.UseFont = True
Me.LabelControl81.Location = New System.Drawing.Point(16, 155)
Me.LabelControl81.Name = "LabelControl81"
Me.LabelControl81.Size = New System.Drawing.Size(110, 16)
Me.LabelControl81.TabIndex = 26
Me.LabelControl81.Text = "Shoulder Height:"
'
'LabelControl42
'
Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl42.Appearance.Options.UseFont = True
Me.LabelControl42.Location = New System.Drawing.Point(15, 291)
Me.LabelControl42.Name = "LabelControl42"
Me.LabelControl42.Size = New System.Drawing.Size(91, 16)
Me.LabelControl42.TabIndex = 24
Me.LabelControl42.Text = "Cb Extension:"
'
'LabelControl82
'
Me.LabelControl82.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl82.Appearance.Options.UseFont = True
Me.LabelControl82.Location = New System.Drawing.Point(17, 70)
Me.LabelControl82.Name = "LabelControl82"
Me.LabelControl82.Size = New System.Drawing.Size(102, 16)
Me.LabelControl82.TabIndex = 25
Me.LabelControl82.Text = "Armhole Depth:"
'
'LabelControl83
'
Me.LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl83.Appearance.Options.UseFont = True
Me.LabelControl83.Location = New System.Drawing.Point(18, 43)
Me.LabelControl83.Name = "LabelControl83"
Me.LabelControl83.Size = New System.Drawing.Size(38, 16)
Me.LabelControl83.TabIndex = 24
Me.LabelControl83.Text = "Flare:"
'
'LabelControl84
'
Me.LabelControl84.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl84.Appearance.Options.UseFont = True
Me.LabelControl84.Location = New System.Drawing.Point(16, 17)
Me.LabelControl84.Name = "LabelControl84"
Me.LabelControl84.Size = New System.Drawing.Size(87, 16)
Me.LabelControl84.TabIndex = 23
Me.LabelControl84.Text = "Shirt Length:"
'
'cmbLength
'
Me.cmbLength.Location = New System.Drawing.Point(137, 14)
Me.cmbLength.Name = "cmbLength"
Me.cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbLength.Properties.Appearance.Options.UseFont = True
Me.cmbLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
Me.cmbLength.Properties.AppearanceDropDown.Options.UseFont = True
Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cmbLength.Properties.DropDownRows = 15
Me.cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
Me.cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
Me.cmbLength.Size = New System.Drawing.Size(63, 22)
Me.cmbLength.TabIndex = 22
'
'GroupControl42
'
Me.GroupControl42.Appearance.BackColor = System.Drawing.Color.White
Me.GroupControl42.Appearance.Options.UseBackColor = True
Me.GroupControl42.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupControl42.AppearanceCaption.Options.UseFont = True
Me.GroupControl42.Controls.Add(Me.XtraScrollableControl41)
Me.GroupControl42.Location = New System.Drawing.Point(18, 295)
Me.GroupControl42.Name = "GroupControl42"
Me.GroupControl42.Size = New System.Drawing.Size(231, 186)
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
Me.XtraScrollableControl41.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.XtraScrollableControl41.Location = New System.Drawing.Point(2, 23)
Me.XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
Me.XtraScrollableControl41.Name = "XtraScrollableControl41"
Me.XtraScrollableControl41.Size = New System.Drawing.Size(227, 161)
Me.XtraScrollableControl41.TabIndex = 0
'
'cmbNeckSplit
'
Me.cmbNeckSplit.Location = New System.Drawing.Point(150, 117)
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
Me.LabelControl33.Location = New System.Drawing.Point(17, 117)
Me.LabelControl33.Name = "LabelControl33"
Me.LabelControl33.Size = New System.Drawing.Size(72, 16)
Me.LabelControl33.TabIndex = 135
Me.LabelControl33.Text = "Neck Split:"
'
'cmbNeckPoint
'
Me.cmbNeckPoint.Location = New System.Drawing.Point(150, 91)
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
Me.cmbNeckWidth.Location = New System.Drawing.Point(150, 65)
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
Me.cmbBNeckDepth.Location = New System.Drawing.Point(150, 40)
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
Me.LabelControl57.Location = New System.Drawing.Point(17, 91)
Me.LabelControl57.Name = "LabelControl57"
Me.LabelControl57.Size = New System.Drawing.Size(76, 16)
Me.LabelControl57.TabIndex = 26
Me.LabelControl57.Text = "Neck Point:"
'
'LabelControl58
'
Me.LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl58.Appearance.Options.UseFont = True
Me.LabelControl58.Location = New System.Drawing.Point(17, 65)
Me.LabelControl58.Name = "LabelControl58"
Me.LabelControl58.Size = New System.Drawing.Size(81, 16)
Me.LabelControl58.TabIndex = 25
Me.LabelControl58.Text = "Neck Width:"
'
'LabelControl59
'
Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl59.Appearance.Options.UseFont = True
Me.LabelControl59.Location = New System.Drawing.Point(16, 40)
Me.LabelControl59.Name = "LabelControl59"
Me.LabelControl59.Size = New System.Drawing.Size(118, 16)
Me.LabelControl59.TabIndex = 24
Me.LabelControl59.Text = "Back Neck Depth:"
'
'LabelControl60
'
Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelControl60.Appearance.Options.UseFont = True
Me.LabelControl60.Location = New System.Drawing.Point(16, 14)
Me.LabelControl60.Name = "LabelControl60"
Me.LabelControl60.Size = New System.Drawing.Size(122, 16)
Me.LabelControl60.TabIndex = 23
Me.LabelControl60.Text = "Front Neck Depth:"
'
'cmbFNeckDepth
'
Me.cmbFNeckDepth.EditValue = ""
Me.cmbFNeckDepth.Location = New System.Drawing.Point(150, 14)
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
Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.TopCenter
Me.ToolTipController1.ToolTipStyle = DevExpress.Utils.ToolTipStyle.WindowsXP
Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
'
'XtraScrollableControl2
'
Me.XtraScrollableControl2.Controls.Add(Me.tabPatterns)
Me.XtraScrollableControl2.Controls.Add(Me.tabAll)
Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 49)
Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
Me.XtraScrollableControl2.Size = New System.Drawing.Size(1539, 787)
Me.XtraScrollableControl2.TabIndex = 47
'
'frmShirts
'
Me.Appearance.Options.UseFont = True
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
Me.ClientSize = New System.Drawing.Size(1539, 836)
Me.ControlBox = False
Me.Controls.Add(Me.XtraScrollableControl2)
Me.Controls.Add(Me.barDockControlLeft)
Me.Controls.Add(Me.barDockControlRight)
Me.Controls.Add(Me.barDockControlBottom)
Me.Controls.Add(Me.barDockControlTop)
Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.IconOptions.Icon = CType(resources.GetObject("frmShirts.IconOptions.Icon"), System.Drawing.Icon)
Me.MinimizeBox = False
Me.Name = "frmShirts"
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Shirts"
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
CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
Me.GroupControl6.ResumeLayout(False)
CType(Me.lstFNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.GroupControl22, System.ComponentModel.ISupportInitialize).EndInit()
Me.GroupControl22.ResumeLayout(False)
CType(Me.lstMainStyles, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.optClosure14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
Me.GroupControl8.ResumeLayout(False)
Me.XtraScrollableControl3.ResumeLayout(False)
CType(Me.optBClosure4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.optBClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.optBClosure2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.optBClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.optBClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.optHem5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.grpBNeck, System.ComponentModel.ISupportInitialize).EndInit()
Me.grpBNeck.ResumeLayout(False)
Me.XtraScrollableControl4.ResumeLayout(False)

    End Sub

End Class
