Partial Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        cmbPktHeight1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight1.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight1.Properties.DropDownRows = 15
        cmbPktHeight1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight1.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight1.TabIndex = 28
        cmbPktHeight1.Tag = "1"
        LabelControl114.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl114.Appearance.Options.UseFont = True
        LabelControl114.Location = New System.Drawing.Point(261, 13)
        LabelControl114.Name = "LabelControl114"
        LabelControl114.Size = New System.Drawing.Size(44, 16)
        LabelControl114.TabIndex = 30
        LabelControl114.Text = "Width:"
        LabelControl115.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl115.Appearance.Options.UseFont = True
        LabelControl115.Location = New System.Drawing.Point(181, 13)
        LabelControl115.Name = "LabelControl115"
        LabelControl115.Size = New System.Drawing.Size(48, 16)
        LabelControl115.TabIndex = 31
        LabelControl115.Text = "Height:"
        cmbPocket1.Location = New System.Drawing.Point(18, 50)
        cmbPocket1.Name = "cmbPocket1"
        cmbPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPocket1.Properties.Appearance.Options.UseFont = True
        cmbPocket1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket1.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket1.Properties.DropDownRows = 25
        cmbPocket1.Size = New System.Drawing.Size(126, 22)
        cmbPocket1.TabIndex = 20
        cmbPocket1.Tag = "1"
        cmbPktWidth2.Enabled = False
        cmbPktWidth2.Location = New System.Drawing.Point(248, 113)
        cmbPktWidth2.Name = "cmbPktWidth2"
        cmbPktWidth2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktWidth2.Properties.Appearance.Options.UseFont = True
        cmbPktWidth2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth2.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth2.Properties.DropDownRows = 15
        cmbPktWidth2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth2.Size = New System.Drawing.Size(63, 22)
        cmbPktWidth2.TabIndex = 34
        cmbPktWidth2.Tag = "2"
        cmbPktHeight2.Enabled = False
        cmbPktHeight2.Location = New System.Drawing.Point(172, 113)
        cmbPktHeight2.Name = "cmbPktHeight2"
        cmbPktHeight2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktHeight2.Properties.Appearance.Options.UseFont = True
        cmbPktHeight2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight2.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight2.Properties.DropDownRows = 15
        cmbPktHeight2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight2.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight2.TabIndex = 33
        cmbPktHeight2.Tag = "2"
        LabelControl116.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl116.Appearance.Options.UseFont = True
        LabelControl116.Location = New System.Drawing.Point(18, 94)
        LabelControl116.Name = "LabelControl116"
        LabelControl116.Size = New System.Drawing.Size(64, 16)
        LabelControl116.TabIndex = 35
        LabelControl116.Text = "Pocket 2:"
        cmbPocket8.Location = New System.Drawing.Point(18, 491)
        cmbPocket8.Name = "cmbPocket8"
        cmbPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPocket8.Properties.Appearance.Options.UseFont = True
        cmbPocket8.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket8.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket8.Properties.DropDownRows = 25
        cmbPocket8.Size = New System.Drawing.Size(126, 22)
        cmbPocket8.TabIndex = 56
        cmbPocket8.Tag = "8"
        cmbPocket2.Location = New System.Drawing.Point(18, 113)
        cmbPocket2.Name = "cmbPocket2"
        cmbPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPocket2.Properties.Appearance.Options.UseFont = True
        cmbPocket2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket2.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket2.Properties.DropDownRows = 25
        cmbPocket2.Size = New System.Drawing.Size(126, 22)
        cmbPocket2.TabIndex = 32
        cmbPocket2.Tag = "2"
        LabelControl117.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl117.Appearance.Options.UseFont = True
        LabelControl117.Location = New System.Drawing.Point(18, 472)
        LabelControl117.Name = "LabelControl117"
        LabelControl117.Size = New System.Drawing.Size(46, 16)
        LabelControl117.TabIndex = 59
        LabelControl117.Text = "Flap 4:"
        cmbPktWidth3.Enabled = False
        cmbPktWidth3.Location = New System.Drawing.Point(248, 176)
        cmbPktWidth3.Name = "cmbPktWidth3"
        cmbPktWidth3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktWidth3.Properties.Appearance.Options.UseFont = True
        cmbPktWidth3.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth3.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth3.Properties.DropDownRows = 15
        cmbPktWidth3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth3.Size = New System.Drawing.Size(63, 22)
        cmbPktWidth3.TabIndex = 38
        cmbPktWidth3.Tag = "3"
        cmbPktHeight8.Enabled = False
        cmbPktHeight8.Location = New System.Drawing.Point(172, 491)
        cmbPktHeight8.Name = "cmbPktHeight8"
        cmbPktHeight8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktHeight8.Properties.Appearance.Options.UseFont = True
        cmbPktHeight8.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight8.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight8.Properties.DropDownRows = 15
        cmbPktHeight8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight8.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight8.TabIndex = 57
        cmbPktHeight8.Tag = "8"
        cmbPktHeight3.Enabled = False
        cmbPktHeight3.Location = New System.Drawing.Point(172, 176)
        cmbPktHeight3.Name = "cmbPktHeight3"
        cmbPktHeight3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktHeight3.Properties.Appearance.Options.UseFont = True
        cmbPktHeight3.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight3.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight3.Properties.DropDownRows = 15
        cmbPktHeight3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight3.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight3.TabIndex = 37
        cmbPktHeight3.Tag = "3"
        cmbPktWidth8.Enabled = False
        cmbPktWidth8.Location = New System.Drawing.Point(248, 491)
        cmbPktWidth8.Name = "cmbPktWidth8"
        cmbPktWidth8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktWidth8.Properties.Appearance.Options.UseFont = True
        cmbPktWidth8.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth8.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth8.Properties.DropDownRows = 15
        cmbPktWidth8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth8.Size = New System.Drawing.Size(63, 22)
        cmbPktWidth8.TabIndex = 58
        cmbPktWidth8.Tag = "8"
        LabelControl118.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl118.Appearance.Options.UseFont = True
        LabelControl118.Location = New System.Drawing.Point(18, 157)
        LabelControl118.Name = "LabelControl118"
        LabelControl118.Size = New System.Drawing.Size(64, 16)
        LabelControl118.TabIndex = 39
        LabelControl118.Text = "Pocket 3:"
        cmbPocket7.Location = New System.Drawing.Point(18, 428)
        cmbPocket7.Name = "cmbPocket7"
        cmbPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPocket7.Properties.Appearance.Options.UseFont = True
        cmbPocket7.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket7.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket7.Properties.DropDownRows = 25
        cmbPocket7.Size = New System.Drawing.Size(126, 22)
        cmbPocket7.TabIndex = 52
        cmbPocket7.Tag = "7"
        cmbPocket3.Location = New System.Drawing.Point(18, 176)
        cmbPocket3.Name = "cmbPocket3"
        cmbPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPocket3.Properties.Appearance.Options.UseFont = True
        cmbPocket3.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket3.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket3.Properties.DropDownRows = 25
        cmbPocket3.Size = New System.Drawing.Size(126, 22)
        cmbPocket3.TabIndex = 36
        cmbPocket3.Tag = "3"
        LabelControl119.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl119.Appearance.Options.UseFont = True
        LabelControl119.Location = New System.Drawing.Point(18, 409)
        LabelControl119.Name = "LabelControl119"
        LabelControl119.Size = New System.Drawing.Size(46, 16)
        LabelControl119.TabIndex = 55
        LabelControl119.Text = "Flap 3:"
        cmbPktWidth4.Enabled = False
        cmbPktWidth4.Location = New System.Drawing.Point(248, 239)
        cmbPktWidth4.Name = "cmbPktWidth4"
        cmbPktWidth4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktWidth4.Properties.Appearance.Options.UseFont = True
        cmbPktWidth4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth4.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth4.Properties.DropDownRows = 15
        cmbPktWidth4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth4.Size = New System.Drawing.Size(63, 22)
        cmbPktWidth4.TabIndex = 42
        cmbPktWidth4.Tag = "4"
        cmbPktHeight7.Enabled = False
        cmbPktHeight7.Location = New System.Drawing.Point(172, 428)
        cmbPktHeight7.Name = "cmbPktHeight7"
        cmbPktHeight7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktHeight7.Properties.Appearance.Options.UseFont = True
        cmbPktHeight7.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight7.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight7.Properties.DropDownRows = 15
        cmbPktHeight7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight7.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight7.TabIndex = 53
        cmbPktHeight7.Tag = "7"
        cmbPktHeight4.Enabled = False
        cmbPktHeight4.Location = New System.Drawing.Point(172, 239)
        cmbPktHeight4.Name = "cmbPktHeight4"
        cmbPktHeight4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktHeight4.Properties.Appearance.Options.UseFont = True
        cmbPktHeight4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight4.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight4.Properties.DropDownRows = 15
        cmbPktHeight4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight4.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight4.TabIndex = 41
        cmbPktHeight4.Tag = "4"
        cmbPktWidth7.Enabled = False
        cmbPktWidth7.Location = New System.Drawing.Point(248, 428)
        cmbPktWidth7.Name = "cmbPktWidth7"
        cmbPktWidth7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktWidth7.Properties.Appearance.Options.UseFont = True
        cmbPktWidth7.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth7.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth7.Properties.DropDownRows = 15
        cmbPktWidth7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth7.Size = New System.Drawing.Size(63, 22)
        cmbPktWidth7.TabIndex = 54
        cmbPktWidth7.Tag = "7"
        LabelControl120.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl120.Appearance.Options.UseFont = True
        LabelControl120.Location = New System.Drawing.Point(18, 220)
        LabelControl120.Name = "LabelControl120"
        LabelControl120.Size = New System.Drawing.Size(64, 16)
        LabelControl120.TabIndex = 43
        LabelControl120.Text = "Pocket 4:"
        cmbPocket6.Location = New System.Drawing.Point(18, 365)
        cmbPocket6.Name = "cmbPocket6"
        cmbPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPocket6.Properties.Appearance.Options.UseFont = True
        cmbPocket6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket6.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket6.Properties.DropDownRows = 25
        cmbPocket6.Size = New System.Drawing.Size(126, 22)
        cmbPocket6.TabIndex = 48
        cmbPocket6.Tag = "6"
        cmbPocket4.Location = New System.Drawing.Point(18, 239)
        cmbPocket4.Name = "cmbPocket4"
        cmbPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPocket4.Properties.Appearance.Options.UseFont = True
        cmbPocket4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket4.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket4.Properties.DropDownRows = 25
        cmbPocket4.Size = New System.Drawing.Size(126, 22)
        cmbPocket4.TabIndex = 40
        cmbPocket4.Tag = "4"
        LabelControl121.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl121.Appearance.Options.UseFont = True
        LabelControl121.Location = New System.Drawing.Point(18, 346)
        LabelControl121.Name = "LabelControl121"
        LabelControl121.Size = New System.Drawing.Size(46, 16)
        LabelControl121.TabIndex = 51
        LabelControl121.Text = "Flap 2:"
        cmbPktWidth5.Enabled = False
        cmbPktWidth5.Location = New System.Drawing.Point(248, 302)
        cmbPktWidth5.Name = "cmbPktWidth5"
        cmbPktWidth5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktWidth5.Properties.Appearance.Options.UseFont = True
        cmbPktWidth5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth5.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth5.Properties.DropDownRows = 15
        cmbPktWidth5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth5.Size = New System.Drawing.Size(63, 22)
        cmbPktWidth5.TabIndex = 46
        cmbPktWidth5.Tag = "5"
        cmbPktHeight6.Enabled = False
        cmbPktHeight6.Location = New System.Drawing.Point(172, 365)
        cmbPktHeight6.Name = "cmbPktHeight6"
        cmbPktHeight6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktHeight6.Properties.Appearance.Options.UseFont = True
        cmbPktHeight6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight6.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight6.Properties.DropDownRows = 15
        cmbPktHeight6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight6.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight6.TabIndex = 49
        cmbPktHeight6.Tag = "6"
        cmbPktHeight5.Enabled = False
        cmbPktHeight5.Location = New System.Drawing.Point(172, 302)
        cmbPktHeight5.Name = "cmbPktHeight5"
        cmbPktHeight5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktHeight5.Properties.Appearance.Options.UseFont = True
        cmbPktHeight5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktHeight5.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight5.Properties.DropDownRows = 15
        cmbPktHeight5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight5.Size = New System.Drawing.Size(63, 22)
        cmbPktHeight5.TabIndex = 45
        cmbPktHeight5.Tag = "5"
        cmbPktWidth6.Enabled = False
        cmbPktWidth6.Location = New System.Drawing.Point(248, 365)
        cmbPktWidth6.Name = "cmbPktWidth6"
        cmbPktWidth6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPktWidth6.Properties.Appearance.Options.UseFont = True
        cmbPktWidth6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPktWidth6.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth6.Properties.DropDownRows = 15
        cmbPktWidth6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth6.Size = New System.Drawing.Size(63, 22)
        cmbPktWidth6.TabIndex = 50
        cmbPktWidth6.Tag = "6"
        LabelControl122.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl122.Appearance.Options.UseFont = True
        LabelControl122.Location = New System.Drawing.Point(18, 283)
        LabelControl122.Name = "LabelControl122"
        LabelControl122.Size = New System.Drawing.Size(46, 16)
        LabelControl122.TabIndex = 47
        LabelControl122.Text = "Flap 1:"
        cmbPocket5.Location = New System.Drawing.Point(18, 302)
        cmbPocket5.Name = "cmbPocket5"
        cmbPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPocket5.Properties.Appearance.Options.UseFont = True
        cmbPocket5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPocket5.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket5.Properties.DropDownRows = 25
        cmbPocket5.Size = New System.Drawing.Size(126, 22)
        cmbPocket5.TabIndex = 44
        cmbPocket5.Tag = "5"
        optLPocket4.Location = New System.Drawing.Point(382, 514)
        optLPocket4.Name = "optLPocket4"
        optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket4.Properties.Appearance.Options.UseFont = True
        optLPocket4.Properties.Caption = "Control"
        optLPocket4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket4.Properties.RadioGroupIndex = 1
        optLPocket4.Size = New System.Drawing.Size(87, 20)
        optLPocket4.TabIndex = 53
        optLPocket4.TabStop = False
        optLPocket4.Tag = "4"
        optLPocket4.Visible = False
        GroupControl33.Appearance.BackColor = System.Drawing.Color.White
        GroupControl33.Appearance.Options.UseBackColor = True
        GroupControl33.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl33.AppearanceCaption.Options.UseFont = True
        GroupControl33.Controls.Add(Me.XtraScrollableControl32)
        GroupControl33.Location = New System.Drawing.Point(375, 12)
        GroupControl33.Name = "GroupControl33"
        GroupControl33.Size = New System.Drawing.Size(195, 473)
        GroupControl33.TabIndex = 7
        GroupControl33.Text = "Integrated Pocket"
        XtraScrollableControl32.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl32.Appearance.Options.UseBackColor = True
        XtraScrollableControl32.Controls.Add(optLPocket9)
        XtraScrollableControl32.Controls.Add(optLPocket8)
        XtraScrollableControl32.Controls.Add(optLPocket5)
        XtraScrollableControl32.Controls.Add(optLPocket3)
        XtraScrollableControl32.Controls.Add(optLPocket7)
        XtraScrollableControl32.Controls.Add(optLPocket10)
        XtraScrollableControl32.Controls.Add(optLPocket6)
        XtraScrollableControl32.Controls.Add(optLPocket2)
        XtraScrollableControl32.Controls.Add(optLPocket1)
        XtraScrollableControl32.Controls.Add(optLPocket0)
        XtraScrollableControl32.Controls.Add(cmbLPocketHeight)
        XtraScrollableControl32.Controls.Add(LabelControl28)
        XtraScrollableControl32.Controls.Add(LabelControl32)
        XtraScrollableControl32.Controls.Add(cmbPktBag)
        XtraScrollableControl32.Controls.Add(LabelControl25)
        XtraScrollableControl32.Controls.Add(LabelControl29)
        XtraScrollableControl32.Controls.Add(LabelControl30)
        XtraScrollableControl32.Controls.Add(cmbPktDepth)
        XtraScrollableControl32.Controls.Add(cmbPktOpen)
        XtraScrollableControl32.Controls.Add(LabelControl31)
        XtraScrollableControl32.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl32.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl32.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl32.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl32.Name = "XtraScrollableControl32"
        XtraScrollableControl32.Size = New System.Drawing.Size(191, 448)
        XtraScrollableControl32.TabIndex = 0
        optLPocket9.Location = New System.Drawing.Point(22, 189)
        optLPocket9.Name = "optLPocket9"
        optLPocket9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket9.Properties.Appearance.Options.UseFont = True
        optLPocket9.Properties.Caption = "Jeans"
        optLPocket9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket9.Properties.RadioGroupIndex = 1
        optLPocket9.Size = New System.Drawing.Size(75, 20)
        optLPocket9.TabIndex = 55
        optLPocket9.TabStop = False
        optLPocket9.Tag = "9"
        optLPocket8.Location = New System.Drawing.Point(22, 89)
        optLPocket8.Name = "optLPocket8"
        optLPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket8.Properties.Appearance.Options.UseFont = True
        optLPocket8.Properties.Caption = "Slash"
        optLPocket8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket8.Properties.RadioGroupIndex = 1
        optLPocket8.Size = New System.Drawing.Size(75, 20)
        optLPocket8.TabIndex = 56
        optLPocket8.TabStop = False
        optLPocket8.Tag = "8"
        optLPocket5.Location = New System.Drawing.Point(22, 139)
        optLPocket5.Name = "optLPocket5"
        optLPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket5.Properties.Appearance.Options.UseFont = True
        optLPocket5.Properties.Caption = "Trouser"
        optLPocket5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket5.Properties.RadioGroupIndex = 1
        optLPocket5.Size = New System.Drawing.Size(105, 20)
        optLPocket5.TabIndex = 54
        optLPocket5.TabStop = False
        optLPocket5.Tag = "5"
        optLPocket3.Location = New System.Drawing.Point(22, 114)
        optLPocket3.Name = "optLPocket3"
        optLPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket3.Properties.Appearance.Options.UseFont = True
        optLPocket3.Properties.Caption = "Inseam"
        optLPocket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket3.Properties.RadioGroupIndex = 1
        optLPocket3.Size = New System.Drawing.Size(105, 20)
        optLPocket3.TabIndex = 52
        optLPocket3.TabStop = False
        optLPocket3.Tag = "3"
        optLPocket7.Location = New System.Drawing.Point(22, 164)
        optLPocket7.Name = "optLPocket7"
        optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket7.Properties.Appearance.Options.UseFont = True
        optLPocket7.Properties.Caption = "Scoop"
        optLPocket7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket7.Properties.RadioGroupIndex = 1
        optLPocket7.Size = New System.Drawing.Size(105, 20)
        optLPocket7.TabIndex = 51
        optLPocket7.TabStop = False
        optLPocket7.Tag = "7"
        optLPocket10.Location = New System.Drawing.Point(22, 239)
        optLPocket10.Name = "optLPocket10"
        optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket10.Properties.Appearance.Options.UseFont = True
        optLPocket10.Properties.Caption = "Front Hip"
        optLPocket10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket10.Properties.RadioGroupIndex = 1
        optLPocket10.Size = New System.Drawing.Size(105, 20)
        optLPocket10.TabIndex = 49
        optLPocket10.TabStop = False
        optLPocket10.Tag = "10"
        optLPocket6.Location = New System.Drawing.Point(22, 214)
        optLPocket6.Name = "optLPocket6"
        optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket6.Properties.Appearance.Options.UseFont = True
        optLPocket6.Properties.Caption = "Western"
        optLPocket6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket6.Properties.RadioGroupIndex = 1
        optLPocket6.Size = New System.Drawing.Size(105, 20)
        optLPocket6.TabIndex = 50
        optLPocket6.TabStop = False
        optLPocket6.Tag = "6"
        optLPocket2.Location = New System.Drawing.Point(22, 64)
        optLPocket2.Name = "optLPocket2"
        optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket2.Properties.Appearance.Options.UseFont = True
        optLPocket2.Properties.Caption = "Welt"
        optLPocket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket2.Properties.RadioGroupIndex = 1
        optLPocket2.Size = New System.Drawing.Size(87, 20)
        optLPocket2.TabIndex = 48
        optLPocket2.TabStop = False
        optLPocket2.Tag = "2"
        optLPocket1.Location = New System.Drawing.Point(22, 39)
        optLPocket1.Name = "optLPocket1"
        optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket1.Properties.Appearance.Options.UseFont = True
        optLPocket1.Properties.Caption = "Zip Pouch"
        optLPocket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket1.Properties.RadioGroupIndex = 1
        optLPocket1.Size = New System.Drawing.Size(105, 20)
        optLPocket1.TabIndex = 47
        optLPocket1.TabStop = False
        optLPocket1.Tag = "1"
        optLPocket0.EditValue = True
        optLPocket0.Location = New System.Drawing.Point(22, 14)
        optLPocket0.Name = "optLPocket0"
        optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLPocket0.Properties.Appearance.Options.UseFont = True
        optLPocket0.Properties.Caption = "No Pocket"
        optLPocket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket0.Properties.RadioGroupIndex = 1
        optLPocket0.Size = New System.Drawing.Size(105, 20)
        optLPocket0.TabIndex = 46
        optLPocket0.Tag = "0"

    End Sub

End Class
