Partial Class frmSheaths
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        optLapel2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLapel2.Properties.Appearance.Options.UseFont = True
        optLapel2.Properties.Caption = "Peaked"
        optLapel2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLapel2.Properties.RadioGroupIndex = 1
        optLapel2.Size = New System.Drawing.Size(89, 20)
        optLapel2.TabIndex = 1
        optLapel2.TabStop = False
        optLapel2.Tag = "2"
        optLapel1.EditValue = True
        optLapel1.Enabled = False
        optLapel1.Location = New System.Drawing.Point(8, 12)
        optLapel1.Name = "optLapel1"
        optLapel1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLapel1.Properties.Appearance.Options.UseFont = True
        optLapel1.Properties.Caption = "Traditional"
        optLapel1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLapel1.Properties.RadioGroupIndex = 1
        optLapel1.Size = New System.Drawing.Size(90, 20)
        optLapel1.TabIndex = 0
        optLapel1.Tag = "1"
        grpCollarStyle.Appearance.BackColor = System.Drawing.Color.White
        grpCollarStyle.Appearance.Options.UseBackColor = True
        grpCollarStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpCollarStyle.AppearanceCaption.Options.UseFont = True
        grpCollarStyle.Controls.Add(XtraScrollableControl31)
        grpCollarStyle.Location = New System.Drawing.Point(186, 14)
        grpCollarStyle.Name = "grpCollarStyle"
        grpCollarStyle.Size = New System.Drawing.Size(113, 122)
        grpCollarStyle.TabIndex = 47
        grpCollarStyle.Text = "Style Line"
        XtraScrollableControl31.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl31.Appearance.Options.UseBackColor = True
        XtraScrollableControl31.Controls.Add(optCollarLine1)
        XtraScrollableControl31.Controls.Add(optCollarLine3)
        XtraScrollableControl31.Controls.Add(optCollarLine2)
        XtraScrollableControl31.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl31.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl31.Name = "XtraScrollableControl31"
        XtraScrollableControl31.Size = New System.Drawing.Size(109, 97)
        XtraScrollableControl31.TabIndex = 0
        optCollarLine1.EditValue = True
        optCollarLine1.Enabled = False
        optCollarLine1.Location = New System.Drawing.Point(12, 9)
        optCollarLine1.Name = "optCollarLine1"
        optCollarLine1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optCollarLine1.Properties.Appearance.Options.UseFont = True
        optCollarLine1.Properties.Caption = "Straight"
        optCollarLine1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optCollarLine1.Properties.RadioGroupIndex = 1
        optCollarLine1.Size = New System.Drawing.Size(86, 20)
        optCollarLine1.TabIndex = 22
        optCollarLine1.Tag = "1"
        optCollarLine3.Enabled = False
        optCollarLine3.Location = New System.Drawing.Point(12, 63)
        optCollarLine3.Name = "optCollarLine3"
        optCollarLine3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optCollarLine3.Properties.Appearance.Options.UseFont = True
        optCollarLine3.Properties.Caption = "Scalloped"
        optCollarLine3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optCollarLine3.Properties.RadioGroupIndex = 1
        optCollarLine3.Size = New System.Drawing.Size(85, 20)
        optCollarLine3.TabIndex = 1
        optCollarLine3.TabStop = False
        optCollarLine3.Tag = "3"
        optCollarLine2.Enabled = False
        optCollarLine2.Location = New System.Drawing.Point(12, 36)
        optCollarLine2.Name = "optCollarLine2"
        optCollarLine2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optCollarLine2.Properties.Appearance.Options.UseFont = True
        optCollarLine2.Properties.Caption = "Curved"
        optCollarLine2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optCollarLine2.Properties.RadioGroupIndex = 1
        optCollarLine2.Size = New System.Drawing.Size(86, 20)
        optCollarLine2.TabIndex = 0
        optCollarLine2.TabStop = False
        optCollarLine2.Tag = "2"
        grpCollarSettings.Appearance.BackColor = System.Drawing.Color.White
        grpCollarSettings.Appearance.Options.UseBackColor = True
        grpCollarSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpCollarSettings.AppearanceCaption.Options.UseFont = True
        grpCollarSettings.Controls.Add(XtraScrollableControl30)
        grpCollarSettings.Location = New System.Drawing.Point(451, 14)
        grpCollarSettings.Name = "grpCollarSettings"
        grpCollarSettings.Size = New System.Drawing.Size(210, 512)
        grpCollarSettings.TabIndex = 46
        grpCollarSettings.Text = "Settings"
        XtraScrollableControl30.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl30.Appearance.Options.UseBackColor = True
        XtraScrollableControl30.Controls.Add(LabelControl27)
        XtraScrollableControl30.Controls.Add(LabelControl100)
        XtraScrollableControl30.Controls.Add(LabelControl111)
        XtraScrollableControl30.Controls.Add(cmbCollarBandHeight)
        XtraScrollableControl30.Controls.Add(cmbPeakDepth)
        XtraScrollableControl30.Controls.Add(cmbCollarBandWidth)
        XtraScrollableControl30.Controls.Add(cmbNotchPoint)
        XtraScrollableControl30.Controls.Add(chkCollarBand)
        XtraScrollableControl30.Controls.Add(cmbLapelAngle)
        XtraScrollableControl30.Controls.Add(LabelControl101)
        XtraScrollableControl30.Controls.Add(LabelControl16)
        XtraScrollableControl30.Controls.Add(cmbLapelWidth)
        XtraScrollableControl30.Controls.Add(cmbCollar)
        XtraScrollableControl30.Controls.Add(cmbNotchAngle)
        XtraScrollableControl30.Controls.Add(LabelControl26)
        XtraScrollableControl30.Controls.Add(LabelControl24)
        XtraScrollableControl30.Controls.Add(cmbNotchDepth)
        XtraScrollableControl30.Controls.Add(LabelControl17)
        XtraScrollableControl30.Controls.Add(LabelControl22)
        XtraScrollableControl30.Controls.Add(LabelControl18)
        XtraScrollableControl30.Controls.Add(LabelControl23)
        XtraScrollableControl30.Controls.Add(LabelControl19)
        XtraScrollableControl30.Controls.Add(cmbCollarSpread)
        XtraScrollableControl30.Controls.Add(LabelControl20)
        XtraScrollableControl30.Controls.Add(cmbCollarPoints)
        XtraScrollableControl30.Controls.Add(LabelControl21)
        XtraScrollableControl30.Controls.Add(LabelControl92)
        XtraScrollableControl30.Controls.Add(LabelControl99)
        XtraScrollableControl30.Controls.Add(cmbNotchWidth)
        XtraScrollableControl30.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl30.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl30.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl30.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl30.Name = "XtraScrollableControl30"
        XtraScrollableControl30.Size = New System.Drawing.Size(206, 487)
        XtraScrollableControl30.TabIndex = 0
        LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl27.Appearance.Options.UseFont = True
        LabelControl27.Appearance.Options.UseTextOptions = True
        LabelControl27.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl27.Location = New System.Drawing.Point(16, 82)
        LabelControl27.Name = "LabelControl27"
        LabelControl27.Size = New System.Drawing.Size(110, 37)
        LabelControl27.TabIndex = 44
        LabelControl27.Text = "Collar Width at Center Back:"
        LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl100.Appearance.Options.UseFont = True
        LabelControl100.Location = New System.Drawing.Point(16, 211)
        LabelControl100.Name = "LabelControl100"
        LabelControl100.Size = New System.Drawing.Size(89, 16)
        LabelControl100.TabIndex = 45
        LabelControl100.Text = "Height at CB:"
        LabelControl111.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl111.Appearance.Options.UseFont = True
        LabelControl111.Location = New System.Drawing.Point(17, 182)
        LabelControl111.Name = "LabelControl111"
        LabelControl111.Size = New System.Drawing.Size(85, 16)
        LabelControl111.TabIndex = 46
        LabelControl111.Text = "Width at CB:"
        cmbCollarBandHeight.Enabled = False
        cmbCollarBandHeight.Location = New System.Drawing.Point(132, 209)
        cmbCollarBandHeight.Name = "cmbCollarBandHeight"
        cmbCollarBandHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCollarBandHeight.Properties.Appearance.Options.UseFont = True
        cmbCollarBandHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCollarBandHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarBandHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarBandHeight.Properties.DropDownRows = 15
        cmbCollarBandHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarBandHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarBandHeight.Size = New System.Drawing.Size(63, 22)
        cmbCollarBandHeight.TabIndex = 43
        cmbPeakDepth.Location = New System.Drawing.Point(132, 449)
        cmbPeakDepth.Name = "cmbPeakDepth"
        cmbPeakDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPeakDepth.Properties.Appearance.Options.UseFont = True
        cmbPeakDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPeakDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPeakDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPeakDepth.Properties.DropDownRows = 15
        cmbPeakDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPeakDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPeakDepth.Size = New System.Drawing.Size(63, 22)
        cmbPeakDepth.TabIndex = 35
        cmbCollarBandWidth.Enabled = False
        cmbCollarBandWidth.Location = New System.Drawing.Point(132, 180)
        cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        cmbCollarBandWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
        cmbCollarBandWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCollarBandWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarBandWidth.Properties.DropDownRows = 15
        cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarBandWidth.Size = New System.Drawing.Size(63, 22)
        cmbCollarBandWidth.TabIndex = 31
        cmbNotchPoint.Location = New System.Drawing.Point(132, 340)
        cmbNotchPoint.Name = "cmbNotchPoint"
        cmbNotchPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNotchPoint.Properties.Appearance.Options.UseFont = True
        cmbNotchPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNotchPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchPoint.Properties.DropDownRows = 15
        cmbNotchPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchPoint.Size = New System.Drawing.Size(63, 22)
        cmbNotchPoint.TabIndex = 34
        chkCollarBand.Enabled = False
        chkCollarBand.Location = New System.Drawing.Point(17, 145)
        chkCollarBand.Name = "chkCollarBand"
        chkCollarBand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkCollarBand.Properties.Appearance.Options.UseFont = True
        chkCollarBand.Properties.Caption = "Collar Band"
        chkCollarBand.Size = New System.Drawing.Size(132, 20)
        chkCollarBand.TabIndex = 30
        cmbLapelAngle.Location = New System.Drawing.Point(132, 423)
        cmbLapelAngle.Name = "cmbLapelAngle"
        cmbLapelAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbLapelAngle.Properties.Appearance.Options.UseFont = True
        cmbLapelAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLapelAngle.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLapelAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLapelAngle.Properties.DropDownRows = 15
        cmbLapelAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLapelAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLapelAngle.Size = New System.Drawing.Size(63, 22)
        cmbLapelAngle.TabIndex = 33
        LabelControl101.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl101.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl101.Appearance.Options.UseBackColor = True
        LabelControl101.Appearance.Options.UseFont = True
        LabelControl101.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl101.Location = New System.Drawing.Point(34, 132)
        LabelControl101.Name = "LabelControl101"
        LabelControl101.Size = New System.Drawing.Size(150, 2)
        LabelControl101.TabIndex = 29
        LabelControl16.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl16.Appearance.Options.UseBackColor = True
        LabelControl16.Appearance.Options.UseFont = True
        LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl16.Location = New System.Drawing.Point(31, 381)
        LabelControl16.Name = "LabelControl16"
        LabelControl16.Size = New System.Drawing.Size(150, 2)
        LabelControl16.TabIndex = 29
        cmbLapelWidth.Location = New System.Drawing.Point(132, 397)
        cmbLapelWidth.Name = "cmbLapelWidth"
        cmbLapelWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbLapelWidth.Properties.Appearance.Options.UseFont = True
        cmbLapelWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbLapelWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLapelWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLapelWidth.Properties.DropDownRows = 15
        cmbLapelWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLapelWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLapelWidth.Size = New System.Drawing.Size(63, 22)
        cmbLapelWidth.TabIndex = 32
        cmbCollar.Location = New System.Drawing.Point(132, 92)
        cmbCollar.Name = "cmbCollar"
        cmbCollar.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCollar.Properties.Appearance.Options.UseFont = True
        cmbCollar.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCollar.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollar.Properties.DropDownRows = 15
        cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollar.Size = New System.Drawing.Size(63, 22)
        cmbCollar.TabIndex = 24
        cmbNotchAngle.Location = New System.Drawing.Point(132, 315)
        cmbNotchAngle.Name = "cmbNotchAngle"
        cmbNotchAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNotchAngle.Properties.Appearance.Options.UseFont = True
        cmbNotchAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNotchAngle.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchAngle.Properties.DropDownRows = 15
        cmbNotchAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchAngle.Size = New System.Drawing.Size(63, 22)
        cmbNotchAngle.TabIndex = 31
        LabelControl26.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl26.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl26.Appearance.Options.UseBackColor = True
        LabelControl26.Appearance.Options.UseFont = True
        LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl26.Location = New System.Drawing.Point(31, 74)
        LabelControl26.Name = "LabelControl26"
        LabelControl26.Size = New System.Drawing.Size(150, 2)
        LabelControl26.TabIndex = 23
        LabelControl24.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl24.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl24.Appearance.Options.UseBackColor = True
        LabelControl24.Appearance.Options.UseFont = True
        LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl24.Location = New System.Drawing.Point(31, 247)
        LabelControl24.Name = "LabelControl24"
        LabelControl24.Size = New System.Drawing.Size(150, 2)
        LabelControl24.TabIndex = 17
        cmbNotchDepth.Location = New System.Drawing.Point(132, 290)
        cmbNotchDepth.Name = "cmbNotchDepth"
        cmbNotchDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNotchDepth.Properties.Appearance.Options.UseFont = True
        cmbNotchDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNotchDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchDepth.Properties.DropDownRows = 15
        cmbNotchDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchDepth.Size = New System.Drawing.Size(63, 22)
        cmbNotchDepth.TabIndex = 30
        LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl17.Appearance.Options.UseFont = True
        LabelControl17.Location = New System.Drawing.Point(17, 452)
        LabelControl17.Name = "LabelControl17"
        LabelControl17.Size = New System.Drawing.Size(81, 16)
        LabelControl17.TabIndex = 29
        LabelControl17.Text = "Peak Depth:"
        LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl22.Appearance.Options.UseFont = True
        LabelControl22.Location = New System.Drawing.Point(17, 16)
        LabelControl22.Name = "LabelControl22"
        LabelControl22.Size = New System.Drawing.Size(87, 16)
        LabelControl22.TabIndex = 21
        LabelControl22.Text = "Collar Points:"
        LabelControl18.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl18.Appearance.Options.UseFont = True
        LabelControl18.Location = New System.Drawing.Point(17, 343)
        LabelControl18.Name = "LabelControl18"
        LabelControl18.Size = New System.Drawing.Size(80, 16)
        LabelControl18.TabIndex = 28
        LabelControl18.Text = "Collar Point:"
        LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl23.Appearance.Options.UseFont = True
        LabelControl23.Location = New System.Drawing.Point(17, 43)
        LabelControl23.Name = "LabelControl23"
        LabelControl23.Size = New System.Drawing.Size(93, 16)
        LabelControl23.TabIndex = 20
        LabelControl23.Text = "Collar Spread:"
        LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl19.Appearance.Options.UseFont = True
        LabelControl19.Location = New System.Drawing.Point(17, 426)
        LabelControl19.Name = "LabelControl19"
        LabelControl19.Size = New System.Drawing.Size(81, 16)
        LabelControl19.TabIndex = 27
        LabelControl19.Text = "Lapel Angle:"
        cmbCollarSpread.Location = New System.Drawing.Point(132, 37)
        cmbCollarSpread.Name = "cmbCollarSpread"
        cmbCollarSpread.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCollarSpread.Properties.Appearance.Options.UseFont = True
        cmbCollarSpread.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCollarSpread.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarSpread.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarSpread.Properties.DropDownRows = 15
        cmbCollarSpread.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarSpread.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarSpread.Size = New System.Drawing.Size(63, 22)
        cmbCollarSpread.TabIndex = 19
        LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl20.Appearance.Options.UseFont = True
        LabelControl20.Location = New System.Drawing.Point(17, 400)
        LabelControl20.Name = "LabelControl20"
        LabelControl20.Size = New System.Drawing.Size(83, 16)
        LabelControl20.TabIndex = 26
        LabelControl20.Text = "Lapel Width:"
        cmbCollarPoints.Location = New System.Drawing.Point(132, 11)
        cmbCollarPoints.Name = "cmbCollarPoints"
        cmbCollarPoints.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCollarPoints.Properties.Appearance.Options.UseFont = True
        cmbCollarPoints.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCollarPoints.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarPoints.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarPoints.Properties.DropDownRows = 15
        cmbCollarPoints.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarPoints.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarPoints.Size = New System.Drawing.Size(63, 22)
        cmbCollarPoints.TabIndex = 18
        LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl21.Appearance.Options.UseFont = True
        LabelControl21.Location = New System.Drawing.Point(17, 318)
        LabelControl21.Name = "LabelControl21"
        LabelControl21.Size = New System.Drawing.Size(86, 16)
        LabelControl21.TabIndex = 25
        LabelControl21.Text = "Notch Angle:"
        LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl92.Appearance.Options.UseFont = True
        LabelControl92.Location = New System.Drawing.Point(16, 293)
        LabelControl92.Name = "LabelControl92"
        LabelControl92.Size = New System.Drawing.Size(89, 16)
        LabelControl92.TabIndex = 24
        LabelControl92.Text = "Notch Depth:"
        LabelControl99.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl99.Appearance.Options.UseFont = True
        LabelControl99.Location = New System.Drawing.Point(16, 267)
        LabelControl99.Name = "LabelControl99"
        LabelControl99.Size = New System.Drawing.Size(88, 16)
        LabelControl99.TabIndex = 23
        LabelControl99.Text = "Notch Width:"
        cmbNotchWidth.Location = New System.Drawing.Point(132, 264)
        cmbNotchWidth.Name = "cmbNotchWidth"
        cmbNotchWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNotchWidth.Properties.Appearance.Options.UseFont = True
        cmbNotchWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchWidth.Properties.DropDownRows = 15
        cmbNotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchWidth.Size = New System.Drawing.Size(63, 22)
        cmbNotchWidth.TabIndex = 22
        grpCollarRoll.Appearance.BackColor = System.Drawing.Color.White
        grpCollarRoll.Appearance.Options.UseBackColor = True
        grpCollarRoll.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpCollarRoll.AppearanceCaption.Options.UseFont = True
        grpCollarRoll.Controls.Add(XtraScrollableControl29)
        grpCollarRoll.Location = New System.Drawing.Point(186, 142)
        grpCollarRoll.Name = "grpCollarRoll"
        grpCollarRoll.Size = New System.Drawing.Size(113, 129)
        grpCollarRoll.TabIndex = 45
        grpCollarRoll.Text = "Roll Type"
        XtraScrollableControl29.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl29.Appearance.Options.UseBackColor = True
        XtraScrollableControl29.Controls.Add(optRollType4)
        XtraScrollableControl29.Controls.Add(optRollType3)
        XtraScrollableControl29.Controls.Add(optRollType2)
        XtraScrollableControl29.Controls.Add(optRollType1)
        XtraScrollableControl29.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl29.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl29.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl29.Name = "XtraScrollableControl29"
        XtraScrollableControl29.Size = New System.Drawing.Size(109, 104)
        XtraScrollableControl29.TabIndex = 0
        optRollType4.Enabled = False
        optRollType4.Location = New System.Drawing.Point(12, 76)
        optRollType4.Name = "optRollType4"
        optRollType4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optRollType4.Properties.Appearance.Options.UseFont = True
        optRollType4.Properties.Caption = "Flat"
        optRollType4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optRollType4.Properties.RadioGroupIndex = 1
        optRollType4.Size = New System.Drawing.Size(77, 20)
        optRollType4.TabIndex = 6
        optRollType4.TabStop = False
        optRollType4.Tag = "4"
        optRollType3.EditValue = True
        optRollType3.Enabled = False
        optRollType3.Location = New System.Drawing.Point(12, 51)
        optRollType3.Name = "optRollType3"
        optRollType3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optRollType3.Properties.Appearance.Options.UseFont = True
        optRollType3.Properties.Caption = "Roll"
        optRollType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optRollType3.Properties.RadioGroupIndex = 1
        optRollType3.Size = New System.Drawing.Size(77, 20)
        optRollType3.TabIndex = 2
        optRollType3.Tag = "3"
        optRollType2.Enabled = False
        optRollType2.Location = New System.Drawing.Point(12, 26)
        optRollType2.Name = "optRollType2"
        optRollType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optRollType2.Properties.Appearance.Options.UseFont = True
        optRollType2.Properties.Caption = "Stand"
        optRollType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optRollType2.Properties.RadioGroupIndex = 1
        optRollType2.Size = New System.Drawing.Size(77, 20)
        optRollType2.TabIndex = 1
        optRollType2.TabStop = False
        optRollType2.Tag = "2"
        optRollType1.Enabled = False
        optRollType1.Location = New System.Drawing.Point(12, 1)
        optRollType1.Name = "optRollType1"
        optRollType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optRollType1.Properties.Appearance.Options.UseFont = True
        optRollType1.Properties.Caption = "Built Up"
        optRollType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optRollType1.Properties.RadioGroupIndex = 1
        optRollType1.Size = New System.Drawing.Size(77, 20)
        optRollType1.TabIndex = 0
        optRollType1.TabStop = False
        optRollType1.Tag = "1"
        grpCollarShawlNotch.Appearance.BackColor = System.Drawing.Color.White
        grpCollarShawlNotch.Appearance.Options.UseBackColor = True
        grpCollarShawlNotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpCollarShawlNotch.AppearanceCaption.Options.UseFont = True
        grpCollarShawlNotch.Controls.Add(XtraScrollableControl27)
        grpCollarShawlNotch.Location = New System.Drawing.Point(314, 14)
        grpCollarShawlNotch.Name = "grpCollarShawlNotch"
        grpCollarShawlNotch.Size = New System.Drawing.Size(121, 116)
        grpCollarShawlNotch.TabIndex = 44
        grpCollarShawlNotch.Text = "Shawl Notch"
        XtraScrollableControl27.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl27.Appearance.Options.UseBackColor = True
        XtraScrollableControl27.Controls.Add(optShawlNotchType3)
        XtraScrollableControl27.Controls.Add(optShawlNotchType2)
        XtraScrollableControl27.Controls.Add(optShawlNotchType1)
        XtraScrollableControl27.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl27.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl27.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl27.Name = "XtraScrollableControl27"
        XtraScrollableControl27.Size = New System.Drawing.Size(117, 91)
        XtraScrollableControl27.TabIndex = 0
        optShawlNotchType3.Location = New System.Drawing.Point(12, 54)
        optShawlNotchType3.Name = "optShawlNotchType3"
        optShawlNotchType3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optShawlNotchType3.Properties.Appearance.Options.UseFont = True
        optShawlNotchType3.Properties.Caption = "Round"
        optShawlNotchType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optShawlNotchType3.Properties.RadioGroupIndex = 1
        optShawlNotchType3.Size = New System.Drawing.Size(86, 20)
        optShawlNotchType3.TabIndex = 2
        optShawlNotchType3.TabStop = False
        optShawlNotchType3.Tag = "3"
        optShawlNotchType2.Location = New System.Drawing.Point(12, 29)
        optShawlNotchType2.Name = "optShawlNotchType2"
        optShawlNotchType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optShawlNotchType2.Properties.Appearance.Options.UseFont = True
        optShawlNotchType2.Properties.Caption = "Square"
        optShawlNotchType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optShawlNotchType2.Properties.RadioGroupIndex = 1
        optShawlNotchType2.Size = New System.Drawing.Size(86, 20)
        optShawlNotchType2.TabIndex = 1
        optShawlNotchType2.TabStop = False
        optShawlNotchType2.Tag = "2"
        optShawlNotchType1.EditValue = True
        optShawlNotchType1.Location = New System.Drawing.Point(12, 4)
        optShawlNotchType1.Name = "optShawlNotchType1"
        optShawlNotchType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optShawlNotchType1.Properties.Appearance.Options.UseFont = True
        optShawlNotchType1.Properties.Caption = "V-Notch"
        optShawlNotchType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optShawlNotchType1.Properties.RadioGroupIndex = 1
        optShawlNotchType1.Size = New System.Drawing.Size(86, 20)
        optShawlNotchType1.TabIndex = 0
        optShawlNotchType1.Tag = "1"
        grpCollarNotch.Appearance.BackColor = System.Drawing.Color.White
        grpCollarNotch.Appearance.Options.UseBackColor = True
        grpCollarNotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpCollarNotch.AppearanceCaption.Options.UseFont = True
        grpCollarNotch.Controls.Add(XtraScrollableControl28)
        grpCollarNotch.Location = New System.Drawing.Point(186, 282)
    End Sub
End Class
