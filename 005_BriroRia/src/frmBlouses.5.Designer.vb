Partial Class frmBlouses
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()

            Me.cmbCollarBandHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbCollarBandHeight.Properties.DropDownRows = 15
            Me.cmbCollarBandHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbCollarBandHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbCollarBandHeight.Size = New System.Drawing.Size(63, 22)
            Me.cmbCollarBandHeight.TabIndex = 47
            '
            'cmbPeakDepth
            '
            Me.cmbPeakDepth.Location = New System.Drawing.Point(136, 469)
            Me.cmbPeakDepth.Name = "cmbPeakDepth"
            Me.cmbPeakDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbPeakDepth.Properties.Appearance.Options.UseFont = True
            Me.cmbPeakDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbPeakDepth.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbPeakDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbPeakDepth.Properties.DropDownRows = 15
            Me.cmbPeakDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbPeakDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbPeakDepth.Size = New System.Drawing.Size(63, 22)
            Me.cmbPeakDepth.TabIndex = 35
            '
            'cmbNotchPoint
            '
            Me.cmbNotchPoint.Location = New System.Drawing.Point(136, 437)
            Me.cmbNotchPoint.Name = "cmbNotchPoint"
            Me.cmbNotchPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbNotchPoint.Properties.Appearance.Options.UseFont = True
            Me.cmbNotchPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbNotchPoint.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbNotchPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbNotchPoint.Properties.DropDownRows = 15
            Me.cmbNotchPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbNotchPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbNotchPoint.Size = New System.Drawing.Size(63, 22)
            Me.cmbNotchPoint.TabIndex = 34
            '
            'cmbLapelAngle
            '
            Me.cmbLapelAngle.Location = New System.Drawing.Point(136, 408)
            Me.cmbLapelAngle.Name = "cmbLapelAngle"
            Me.cmbLapelAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbLapelAngle.Properties.Appearance.Options.UseFont = True
            Me.cmbLapelAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbLapelAngle.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbLapelAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbLapelAngle.Properties.DropDownRows = 15
            Me.cmbLapelAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbLapelAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbLapelAngle.Size = New System.Drawing.Size(63, 22)
            Me.cmbLapelAngle.TabIndex = 33
            '
            'cmbCollarBandWidth
            '
            Me.cmbCollarBandWidth.Enabled = False
            Me.cmbCollarBandWidth.Location = New System.Drawing.Point(136, 198)
            Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
            Me.cmbCollarBandWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
            Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbCollarBandWidth.Properties.DropDownRows = 15
            Me.cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbCollarBandWidth.Size = New System.Drawing.Size(63, 22)
            Me.cmbCollarBandWidth.TabIndex = 35
            '
            'cmbLapelWidth
            '
            Me.cmbLapelWidth.Location = New System.Drawing.Point(136, 378)
            Me.cmbLapelWidth.Name = "cmbLapelWidth"
            Me.cmbLapelWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbLapelWidth.Properties.Appearance.Options.UseFont = True
            Me.cmbLapelWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbLapelWidth.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbLapelWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbLapelWidth.Properties.DropDownRows = 15
            Me.cmbLapelWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbLapelWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbLapelWidth.Size = New System.Drawing.Size(63, 22)
            Me.cmbLapelWidth.TabIndex = 32
            '
            'chkCollarBand
            '
            Me.chkCollarBand.Enabled = False
            Me.chkCollarBand.Location = New System.Drawing.Point(19, 164)
            Me.chkCollarBand.Name = "chkCollarBand"
            Me.chkCollarBand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.chkCollarBand.Properties.Appearance.Options.UseFont = True
            Me.chkCollarBand.Properties.Caption = "Collar Band"
            Me.chkCollarBand.Size = New System.Drawing.Size(113, 20)
            Me.chkCollarBand.TabIndex = 34
            '
            'cmbNotchAngle
            '
            Me.cmbNotchAngle.Location = New System.Drawing.Point(136, 348)
            Me.cmbNotchAngle.Name = "cmbNotchAngle"
            Me.cmbNotchAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbNotchAngle.Properties.Appearance.Options.UseFont = True
            Me.cmbNotchAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbNotchAngle.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbNotchAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbNotchAngle.Properties.DropDownRows = 15
            Me.cmbNotchAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbNotchAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbNotchAngle.Size = New System.Drawing.Size(63, 22)
            Me.cmbNotchAngle.TabIndex = 31
            '
            'LabelControl41
            '
            Me.LabelControl41.Appearance.BackColor = System.Drawing.Color.Gainsboro
            Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl41.Appearance.Options.UseBackColor = True
            Me.LabelControl41.Appearance.Options.UseFont = True
            Me.LabelControl41.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
            Me.LabelControl41.Location = New System.Drawing.Point(29, 144)
            Me.LabelControl41.Name = "LabelControl41"
            Me.LabelControl41.Size = New System.Drawing.Size(160, 2)
            Me.LabelControl41.TabIndex = 33
            '
            'cmbNotchDepth
            '
            Me.cmbNotchDepth.Location = New System.Drawing.Point(136, 319)
            Me.cmbNotchDepth.Name = "cmbNotchDepth"
            Me.cmbNotchDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbNotchDepth.Properties.Appearance.Options.UseFont = True
            Me.cmbNotchDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbNotchDepth.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbNotchDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbNotchDepth.Properties.DropDownRows = 15
            Me.cmbNotchDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbNotchDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbNotchDepth.Size = New System.Drawing.Size(63, 22)
            Me.cmbNotchDepth.TabIndex = 30
            '
            'LabelControl15
            '
            Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl15.Appearance.Options.UseFont = True
            Me.LabelControl15.Location = New System.Drawing.Point(21, 469)
            Me.LabelControl15.Name = "LabelControl15"
            Me.LabelControl15.Size = New System.Drawing.Size(81, 16)
            Me.LabelControl15.TabIndex = 29
            Me.LabelControl15.Text = "Peak Depth:"
            '
            'cmbCollar
            '
            Me.cmbCollar.Location = New System.Drawing.Point(134, 105)
            Me.cmbCollar.Name = "cmbCollar"
            Me.cmbCollar.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbCollar.Properties.Appearance.Options.UseFont = True
            Me.cmbCollar.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbCollar.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbCollar.Properties.DropDownRows = 15
            Me.cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbCollar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbCollar.Size = New System.Drawing.Size(63, 22)
            Me.cmbCollar.TabIndex = 24
            '
            'LabelControl16
            '
            Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl16.Appearance.Options.UseFont = True
            Me.LabelControl16.Location = New System.Drawing.Point(21, 440)
            Me.LabelControl16.Name = "LabelControl16"
            Me.LabelControl16.Size = New System.Drawing.Size(80, 16)
            Me.LabelControl16.TabIndex = 28
            Me.LabelControl16.Text = "Collar Point:"
            '
            'LabelControl26
            '
            Me.LabelControl26.Appearance.BackColor = System.Drawing.Color.Gainsboro
            Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl26.Appearance.Options.UseBackColor = True
            Me.LabelControl26.Appearance.Options.UseFont = True
            Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
            Me.LabelControl26.Location = New System.Drawing.Point(29, 77)
            Me.LabelControl26.Name = "LabelControl26"
            Me.LabelControl26.Size = New System.Drawing.Size(160, 2)
            Me.LabelControl26.TabIndex = 23
            '
            'LabelControl17
            '
            Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl17.Appearance.Options.UseFont = True
            Me.LabelControl17.Location = New System.Drawing.Point(21, 411)
            Me.LabelControl17.Name = "LabelControl17"
            Me.LabelControl17.Size = New System.Drawing.Size(81, 16)
            Me.LabelControl17.TabIndex = 27
            Me.LabelControl17.Text = "Lapel Angle:"
            '
            'LabelControl22
            '
            Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl22.Appearance.Options.UseFont = True
            Me.LabelControl22.Location = New System.Drawing.Point(19, 12)
            Me.LabelControl22.Name = "LabelControl22"
            Me.LabelControl22.Size = New System.Drawing.Size(87, 16)
            Me.LabelControl22.TabIndex = 21
            Me.LabelControl22.Text = "Collar Points:"
            '
            'LabelControl18
            '
            Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl18.Appearance.Options.UseFont = True
            Me.LabelControl18.Location = New System.Drawing.Point(21, 381)
            Me.LabelControl18.Name = "LabelControl18"
            Me.LabelControl18.Size = New System.Drawing.Size(83, 16)
            Me.LabelControl18.TabIndex = 26
            Me.LabelControl18.Text = "Lapel Width:"
            '
            'LabelControl23
            '
            Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl23.Appearance.Options.UseFont = True
            Me.LabelControl23.Location = New System.Drawing.Point(19, 42)
            Me.LabelControl23.Name = "LabelControl23"
            Me.LabelControl23.Size = New System.Drawing.Size(93, 16)
            Me.LabelControl23.TabIndex = 20
            Me.LabelControl23.Text = "Collar Spread:"
            '
            'LabelControl19
            '
            Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl19.Appearance.Options.UseFont = True
            Me.LabelControl19.Location = New System.Drawing.Point(21, 351)
            Me.LabelControl19.Name = "LabelControl19"
            Me.LabelControl19.Size = New System.Drawing.Size(86, 16)
            Me.LabelControl19.TabIndex = 25
            Me.LabelControl19.Text = "Notch Angle:"
            '
            'cmbCollarSpread
            '
            Me.cmbCollarSpread.Location = New System.Drawing.Point(134, 40)
            Me.cmbCollarSpread.Name = "cmbCollarSpread"
            Me.cmbCollarSpread.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbCollarSpread.Properties.Appearance.Options.UseFont = True
            Me.cmbCollarSpread.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbCollarSpread.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbCollarSpread.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbCollarSpread.Properties.DropDownRows = 15
            Me.cmbCollarSpread.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbCollarSpread.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbCollarSpread.Size = New System.Drawing.Size(63, 22)
            Me.cmbCollarSpread.TabIndex = 19
            '
            'LabelControl20
            '
            Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl20.Appearance.Options.UseFont = True
            Me.LabelControl20.Location = New System.Drawing.Point(20, 322)
            Me.LabelControl20.Name = "LabelControl20"
            Me.LabelControl20.Size = New System.Drawing.Size(89, 16)
            Me.LabelControl20.TabIndex = 24
            Me.LabelControl20.Text = "Notch Depth:"
            '
            'cmbCollarPoints
            '
            Me.cmbCollarPoints.Location = New System.Drawing.Point(134, 12)
            Me.cmbCollarPoints.Name = "cmbCollarPoints"
            Me.cmbCollarPoints.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbCollarPoints.Properties.Appearance.Options.UseFont = True
            Me.cmbCollarPoints.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbCollarPoints.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbCollarPoints.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbCollarPoints.Properties.DropDownRows = 15
            Me.cmbCollarPoints.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbCollarPoints.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbCollarPoints.Size = New System.Drawing.Size(63, 22)
            Me.cmbCollarPoints.TabIndex = 18
            '
            'LabelControl21
            '
            Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl21.Appearance.Options.UseFont = True
            Me.LabelControl21.Location = New System.Drawing.Point(20, 292)
            Me.LabelControl21.Name = "LabelControl21"
            Me.LabelControl21.Size = New System.Drawing.Size(88, 16)
            Me.LabelControl21.TabIndex = 23
            Me.LabelControl21.Text = "Notch Width:"
            '
            'LabelControl24
            '
            Me.LabelControl24.Appearance.BackColor = System.Drawing.Color.Gainsboro
            Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelControl24.Appearance.Options.UseBackColor = True
            Me.LabelControl24.Appearance.Options.UseFont = True
            Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
            Me.LabelControl24.Location = New System.Drawing.Point(29, 268)
            Me.LabelControl24.Name = "LabelControl24"
            Me.LabelControl24.Size = New System.Drawing.Size(160, 2)
            Me.LabelControl24.TabIndex = 17
            '
            'cmbNotchWidth
            '
            Me.cmbNotchWidth.Location = New System.Drawing.Point(136, 289)
            Me.cmbNotchWidth.Name = "cmbNotchWidth"
            Me.cmbNotchWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbNotchWidth.Properties.Appearance.Options.UseFont = True
            Me.cmbNotchWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
            Me.cmbNotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
            Me.cmbNotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.cmbNotchWidth.Properties.DropDownRows = 15
            Me.cmbNotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.cmbNotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Me.cmbNotchWidth.Size = New System.Drawing.Size(63, 22)
            Me.cmbNotchWidth.TabIndex = 22
            '
            'GroupControl2
            '
            Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
            Me.GroupControl2.Appearance.Options.UseBackColor = True
            Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.GroupControl2.AppearanceCaption.Options.UseFont = True
            Me.GroupControl2.Controls.Add(Me.XtraScrollableControl56)
            Me.GroupControl2.Location = New System.Drawing.Point(340, 307)
            Me.GroupControl2.Name = "GroupControl2"
            Me.GroupControl2.Size = New System.Drawing.Size(117, 116)
            Me.GroupControl2.TabIndex = 48
            Me.GroupControl2.Text = "Lapel Shape"
            '
            'XtraScrollableControl56
            '
            Me.XtraScrollableControl56.Appearance.BackColor = System.Drawing.Color.White
            Me.XtraScrollableControl56.Appearance.Options.UseBackColor = True
            Me.XtraScrollableControl56.Controls.Add(Me.optLapelShape2)
            Me.XtraScrollableControl56.Controls.Add(Me.optLapelShape1)
            Me.XtraScrollableControl56.Dock = System.Windows.Forms.DockStyle.Fill
            Me.XtraScrollableControl56.Location = New System.Drawing.Point(2, 23)
            Me.XtraScrollableControl56.LookAndFeel.UseDefaultLookAndFeel = False
            Me.XtraScrollableControl56.Name = "XtraScrollableControl56"
            Me.XtraScrollableControl56.Size = New System.Drawing.Size(113, 91)
            Me.XtraScrollableControl56.TabIndex = 0
            '
            'optLapelShape2
            '
            Me.optLapelShape2.Location = New System.Drawing.Point(16, 53)
            Me.optLapelShape2.Name = "optLapelShape2"
            Me.optLapelShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optLapelShape2.Properties.Appearance.Options.UseFont = True
            Me.optLapelShape2.Properties.Caption = "Clover"
            Me.optLapelShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optLapelShape2.Properties.RadioGroupIndex = 1
            Me.optLapelShape2.Size = New System.Drawing.Size(88, 20)
            Me.optLapelShape2.TabIndex = 1
            Me.optLapelShape2.TabStop = False
            Me.optLapelShape2.Tag = "2"
            '
            'optLapelShape1
            '
            Me.optLapelShape1.EditValue = True
            Me.optLapelShape1.Location = New System.Drawing.Point(16, 15)
            Me.optLapelShape1.Name = "optLapelShape1"
            Me.optLapelShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optLapelShape1.Properties.Appearance.Options.UseFont = True
            Me.optLapelShape1.Properties.Caption = "Straight"
            Me.optLapelShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optLapelShape1.Properties.RadioGroupIndex = 1
            Me.optLapelShape1.Size = New System.Drawing.Size(88, 20)
            Me.optLapelShape1.TabIndex = 0
            Me.optLapelShape1.Tag = "1"
            '
            'GroupControl7
            '
            Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
            Me.GroupControl7.Appearance.Options.UseBackColor = True
            Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.GroupControl7.AppearanceCaption.Options.UseFont = True
            Me.GroupControl7.Controls.Add(Me.XtraScrollableControl53)
            Me.GroupControl7.Location = New System.Drawing.Point(340, 161)
            Me.GroupControl7.Name = "GroupControl7"
            Me.GroupControl7.Size = New System.Drawing.Size(117, 123)
            Me.GroupControl7.TabIndex = 47
            Me.GroupControl7.Tag = "1"
            Me.GroupControl7.Text = "Lapel Style"
            '
            'XtraScrollableControl53
            '
            Me.XtraScrollableControl53.Appearance.BackColor = System.Drawing.Color.White
            Me.XtraScrollableControl53.Appearance.Options.UseBackColor = True
            Me.XtraScrollableControl53.Controls.Add(Me.optLapel3)
            Me.XtraScrollableControl53.Controls.Add(Me.optLapel2)
            Me.XtraScrollableControl53.Controls.Add(Me.optLapel1)
            Me.XtraScrollableControl53.Dock = System.Windows.Forms.DockStyle.Fill
            Me.XtraScrollableControl53.Location = New System.Drawing.Point(2, 23)
            Me.XtraScrollableControl53.LookAndFeel.UseDefaultLookAndFeel = False
            Me.XtraScrollableControl53.Name = "XtraScrollableControl53"
            Me.XtraScrollableControl53.Size = New System.Drawing.Size(113, 98)
            Me.XtraScrollableControl53.TabIndex = 0
            '
            'optLapel3
            '
            Me.optLapel3.Enabled = False
            Me.optLapel3.Location = New System.Drawing.Point(8, 62)
            Me.optLapel3.Name = "optLapel3"
            Me.optLapel3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optLapel3.Properties.Appearance.Options.UseFont = True
            Me.optLapel3.Properties.Caption = "Squared"
            Me.optLapel3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optLapel3.Properties.RadioGroupIndex = 1
            Me.optLapel3.Size = New System.Drawing.Size(88, 20)
            Me.optLapel3.TabIndex = 1
            Me.optLapel3.TabStop = False
            Me.optLapel3.Tag = "3"
            '
            'optLapel2
            '
            Me.optLapel2.Enabled = False
            Me.optLapel2.Location = New System.Drawing.Point(8, 35)
            Me.optLapel2.Name = "optLapel2"
            Me.optLapel2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optLapel2.Properties.Appearance.Options.UseFont = True
            Me.optLapel2.Properties.Caption = "Peaked"
            Me.optLapel2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optLapel2.Properties.RadioGroupIndex = 1
            Me.optLapel2.Size = New System.Drawing.Size(95, 20)
            Me.optLapel2.TabIndex = 1
            Me.optLapel2.TabStop = False
            Me.optLapel2.Tag = "2"
            '
            'optLapel1
            '
            Me.optLapel1.EditValue = True
            Me.optLapel1.Enabled = False
            Me.optLapel1.Location = New System.Drawing.Point(8, 8)
            Me.optLapel1.Name = "optLapel1"
            Me.optLapel1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optLapel1.Properties.Appearance.Options.UseFont = True
            Me.optLapel1.Properties.Caption = "Traditional"
            Me.optLapel1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optLapel1.Properties.RadioGroupIndex = 1
            Me.optLapel1.Size = New System.Drawing.Size(95, 20)
            Me.optLapel1.TabIndex = 0
            Me.optLapel1.Tag = "1"
            '
            'GroupControl6
            '
            Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
            Me.GroupControl6.Appearance.Options.UseBackColor = True
            Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.GroupControl6.AppearanceCaption.Options.UseFont = True
            Me.GroupControl6.Controls.Add(Me.XtraScrollableControl4)
            Me.GroupControl6.Location = New System.Drawing.Point(191, 14)
            Me.GroupControl6.Name = "GroupControl6"
            Me.GroupControl6.Size = New System.Drawing.Size(131, 136)
            Me.GroupControl6.TabIndex = 46
            Me.GroupControl6.Text = "Style Line"
            '
            'XtraScrollableControl4
            '
            Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
            Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
            Me.XtraScrollableControl4.Controls.Add(Me.optCollarLine1)
            Me.XtraScrollableControl4.Controls.Add(Me.optCollarLine3)
            Me.XtraScrollableControl4.Controls.Add(Me.optCollarLine2)
            Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
            Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
            Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
            Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
            Me.XtraScrollableControl4.Size = New System.Drawing.Size(127, 111)
            Me.XtraScrollableControl4.TabIndex = 0
            '
            'optCollarLine1
            '
            Me.optCollarLine1.EditValue = True
            Me.optCollarLine1.Enabled = False
            Me.optCollarLine1.Location = New System.Drawing.Point(12, 8)
            Me.optCollarLine1.Name = "optCollarLine1"
            Me.optCollarLine1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optCollarLine1.Properties.Appearance.Options.UseFont = True
            Me.optCollarLine1.Properties.Caption = "Straight"
            Me.optCollarLine1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optCollarLine1.Properties.RadioGroupIndex = 1
            Me.optCollarLine1.Size = New System.Drawing.Size(86, 20)
            Me.optCollarLine1.TabIndex = 22
            Me.optCollarLine1.Tag = "1"
            '
            'optCollarLine3
            '
            Me.optCollarLine3.Enabled = False
            Me.optCollarLine3.Location = New System.Drawing.Point(12, 68)
            Me.optCollarLine3.Name = "optCollarLine3"
            Me.optCollarLine3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optCollarLine3.Properties.Appearance.Options.UseFont = True
            Me.optCollarLine3.Properties.Caption = "Scalloped"
            Me.optCollarLine3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optCollarLine3.Properties.RadioGroupIndex = 1
            Me.optCollarLine3.Size = New System.Drawing.Size(86, 20)
            Me.optCollarLine3.TabIndex = 1
            Me.optCollarLine3.TabStop = False
            Me.optCollarLine3.Tag = "3"
            '
            'optCollarLine2
            '
            Me.optCollarLine2.Enabled = False
            Me.optCollarLine2.Location = New System.Drawing.Point(12, 38)
            Me.optCollarLine2.Name = "optCollarLine2"
            Me.optCollarLine2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optCollarLine2.Properties.Appearance.Options.UseFont = True
            Me.optCollarLine2.Properties.Caption = "Curved"
            Me.optCollarLine2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optCollarLine2.Properties.RadioGroupIndex = 1
            Me.optCollarLine2.Size = New System.Drawing.Size(86, 20)
            Me.optCollarLine2.TabIndex = 0
            Me.optCollarLine2.TabStop = False
            Me.optCollarLine2.Tag = "2"
            '
            'grpCollarRoll
            '
            Me.grpCollarRoll.Appearance.BackColor = System.Drawing.Color.White
            Me.grpCollarRoll.Appearance.Options.UseBackColor = True
            Me.grpCollarRoll.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.grpCollarRoll.AppearanceCaption.Options.UseFont = True
            Me.grpCollarRoll.Controls.Add(Me.XtraScrollableControl29)
            Me.grpCollarRoll.Location = New System.Drawing.Point(191, 161)
            Me.grpCollarRoll.Name = "grpCollarRoll"
            Me.grpCollarRoll.Size = New System.Drawing.Size(131, 152)
            Me.grpCollarRoll.TabIndex = 45
            Me.grpCollarRoll.Text = "Roll Type"
            '
            'XtraScrollableControl29
            '
            Me.XtraScrollableControl29.Appearance.BackColor = System.Drawing.Color.White
            Me.XtraScrollableControl29.Appearance.Options.UseBackColor = True
            Me.XtraScrollableControl29.Controls.Add(Me.optRollType4)
            Me.XtraScrollableControl29.Controls.Add(Me.optRollType3)
            Me.XtraScrollableControl29.Controls.Add(Me.optRollType2)
            Me.XtraScrollableControl29.Controls.Add(Me.optRollType1)
            Me.XtraScrollableControl29.Dock = System.Windows.Forms.DockStyle.Fill
            Me.XtraScrollableControl29.Location = New System.Drawing.Point(2, 23)
            Me.XtraScrollableControl29.LookAndFeel.UseDefaultLookAndFeel = False
            Me.XtraScrollableControl29.Name = "XtraScrollableControl29"
            Me.XtraScrollableControl29.Size = New System.Drawing.Size(127, 127)
            Me.XtraScrollableControl29.TabIndex = 0
            '
            'optRollType4
            '
            Me.optRollType4.Enabled = False
            Me.optRollType4.Location = New System.Drawing.Point(12, 88)
            Me.optRollType4.Name = "optRollType4"
            Me.optRollType4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optRollType4.Properties.Appearance.Options.UseFont = True
            Me.optRollType4.Properties.Caption = "Flat"
            Me.optRollType4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optRollType4.Properties.RadioGroupIndex = 1
            Me.optRollType4.Size = New System.Drawing.Size(77, 20)
            Me.optRollType4.TabIndex = 6
            Me.optRollType4.TabStop = False
            Me.optRollType4.Tag = "4"
            '
            'optRollType3
            '
            Me.optRollType3.EditValue = True
            Me.optRollType3.Enabled = False
            Me.optRollType3.Location = New System.Drawing.Point(12, 61)
            Me.optRollType3.Name = "optRollType3"
            Me.optRollType3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optRollType3.Properties.Appearance.Options.UseFont = True
            Me.optRollType3.Properties.Caption = "Roll"
            Me.optRollType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optRollType3.Properties.RadioGroupIndex = 1
            Me.optRollType3.Size = New System.Drawing.Size(77, 20)
            Me.optRollType3.TabIndex = 2
            Me.optRollType3.Tag = "3"
            '
            'optRollType2
            '
            Me.optRollType2.Enabled = False
            Me.optRollType2.Location = New System.Drawing.Point(12, 34)
            Me.optRollType2.Name = "optRollType2"
            Me.optRollType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optRollType2.Properties.Appearance.Options.UseFont = True
            Me.optRollType2.Properties.Caption = "Stand"
            Me.optRollType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optRollType2.Properties.RadioGroupIndex = 1
            Me.optRollType2.Size = New System.Drawing.Size(77, 20)
            Me.optRollType2.TabIndex = 1
            Me.optRollType2.TabStop = False
            Me.optRollType2.Tag = "2"
            '
            'optRollType1
            '
            Me.optRollType1.Enabled = False
            Me.optRollType1.Location = New System.Drawing.Point(12, 7)
            Me.optRollType1.Name = "optRollType1"
            Me.optRollType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optRollType1.Properties.Appearance.Options.UseFont = True
            Me.optRollType1.Properties.Caption = "Built Up"
            Me.optRollType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optRollType1.Properties.RadioGroupIndex = 1
            Me.optRollType1.Size = New System.Drawing.Size(77, 20)
            Me.optRollType1.TabIndex = 0
            Me.optRollType1.TabStop = False
            Me.optRollType1.Tag = "1"
            '
            'grpCollarShawlNotch
            '
            Me.grpCollarShawlNotch.Appearance.BackColor = System.Drawing.Color.White
            Me.grpCollarShawlNotch.Appearance.Options.UseBackColor = True
            Me.grpCollarShawlNotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.grpCollarShawlNotch.AppearanceCaption.Options.UseFont = True
            Me.grpCollarShawlNotch.Controls.Add(Me.XtraScrollableControl26)
            Me.grpCollarShawlNotch.Location = New System.Drawing.Point(338, 17)
            Me.grpCollarShawlNotch.Name = "grpCollarShawlNotch"
            Me.grpCollarShawlNotch.Size = New System.Drawing.Size(119, 123)
            Me.grpCollarShawlNotch.TabIndex = 44
            Me.grpCollarShawlNotch.Text = "Shawl Notch"
            '
            'XtraScrollableControl26
            '
            Me.XtraScrollableControl26.Appearance.BackColor = System.Drawing.Color.White
            Me.XtraScrollableControl26.Appearance.Options.UseBackColor = True
            Me.XtraScrollableControl26.Controls.Add(Me.optShawlNotchType3)
            Me.XtraScrollableControl26.Controls.Add(Me.optShawlNotchType2)
            Me.XtraScrollableControl26.Controls.Add(Me.optShawlNotchType1)
            Me.XtraScrollableControl26.Dock = System.Windows.Forms.DockStyle.Fill
            Me.XtraScrollableControl26.Location = New System.Drawing.Point(2, 23)
            Me.XtraScrollableControl26.LookAndFeel.UseDefaultLookAndFeel = False
            Me.XtraScrollableControl26.Name = "XtraScrollableControl26"
            Me.XtraScrollableControl26.Size = New System.Drawing.Size(115, 98)
            Me.XtraScrollableControl26.TabIndex = 0
            '
            'optShawlNotchType3
            '
            Me.optShawlNotchType3.Location = New System.Drawing.Point(12, 58)
            Me.optShawlNotchType3.Name = "optShawlNotchType3"
            Me.optShawlNotchType3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optShawlNotchType3.Properties.Appearance.Options.UseFont = True
            Me.optShawlNotchType3.Properties.Caption = "Round"
            Me.optShawlNotchType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optShawlNotchType3.Properties.RadioGroupIndex = 1
            Me.optShawlNotchType3.Size = New System.Drawing.Size(86, 20)
            Me.optShawlNotchType3.TabIndex = 2
            Me.optShawlNotchType3.TabStop = False
            Me.optShawlNotchType3.Tag = "3"
            '
            'optShawlNotchType2
            '
            Me.optShawlNotchType2.Location = New System.Drawing.Point(12, 31)
            Me.optShawlNotchType2.Name = "optShawlNotchType2"
            Me.optShawlNotchType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optShawlNotchType2.Properties.Appearance.Options.UseFont = True
            Me.optShawlNotchType2.Properties.Caption = "Square"
            Me.optShawlNotchType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optShawlNotchType2.Properties.RadioGroupIndex = 1
            Me.optShawlNotchType2.Size = New System.Drawing.Size(86, 20)
            Me.optShawlNotchType2.TabIndex = 1
            Me.optShawlNotchType2.TabStop = False
            Me.optShawlNotchType2.Tag = "2"
            '
            'optShawlNotchType1
            '
            Me.optShawlNotchType1.EditValue = True
            Me.optShawlNotchType1.Location = New System.Drawing.Point(12, 4)
            Me.optShawlNotchType1.Name = "optShawlNotchType1"
            Me.optShawlNotchType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optShawlNotchType1.Properties.Appearance.Options.UseFont = True
            Me.optShawlNotchType1.Properties.Caption = "V-Notch"
            Me.optShawlNotchType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optShawlNotchType1.Properties.RadioGroupIndex = 1
            Me.optShawlNotchType1.Size = New System.Drawing.Size(86, 20)
            Me.optShawlNotchType1.TabIndex = 0
            Me.optShawlNotchType1.Tag = "1"
            '
            'grpCollarNotch
            '
            Me.grpCollarNotch.Appearance.BackColor = System.Drawing.Color.White
            Me.grpCollarNotch.Appearance.Options.UseBackColor = True
            Me.grpCollarNotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.grpCollarNotch.AppearanceCaption.Options.UseFont = True
            Me.grpCollarNotch.Controls.Add(Me.XtraScrollableControl27)
            Me.grpCollarNotch.Location = New System.Drawing.Point(191, 323)
            Me.grpCollarNotch.Name = "grpCollarNotch"
            Me.grpCollarNotch.Size = New System.Drawing.Size(131, 100)
            Me.grpCollarNotch.TabIndex = 43
            Me.grpCollarNotch.Text = "Notch Shape"
            '
            'XtraScrollableControl27
            '
            Me.XtraScrollableControl27.Appearance.BackColor = System.Drawing.Color.White
            Me.XtraScrollableControl27.Appearance.Options.UseBackColor = True
            Me.XtraScrollableControl27.Controls.Add(Me.optNotchType2)
            Me.XtraScrollableControl27.Controls.Add(Me.optNotchType1)
            Me.XtraScrollableControl27.Dock = System.Windows.Forms.DockStyle.Fill
            Me.XtraScrollableControl27.Location = New System.Drawing.Point(2, 23)
            Me.XtraScrollableControl27.LookAndFeel.UseDefaultLookAndFeel = False
            Me.XtraScrollableControl27.Name = "XtraScrollableControl27"
            Me.XtraScrollableControl27.Size = New System.Drawing.Size(127, 75)
            Me.XtraScrollableControl27.TabIndex = 0
            '
            'optNotchType2
            '
            Me.optNotchType2.Location = New System.Drawing.Point(12, 37)
            Me.optNotchType2.Name = "optNotchType2"
            Me.optNotchType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.optNotchType2.Properties.Appearance.Options.UseFont = True
            Me.optNotchType2.Properties.Caption = "Clover"
            Me.optNotchType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            Me.optNotchType2.Properties.RadioGroupIndex = 1
            Me.optNotchType2.Size = New System.Drawing.Size(86, 20)
            Me.optNotchType2.TabIndex = 1
        End Sub


End Class
