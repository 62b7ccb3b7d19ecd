Partial Class frmShirts
    Inherits DevExpress.XtraEditors.XtraForm

    'The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
    XtraScrollableControl30.Controls.Add(LabelControl63)
    XtraScrollableControl30.Controls.Add(LabelControl75)
    XtraScrollableControl30.Controls.Add(cmbCollarBandHeight)
    XtraScrollableControl30.Controls.Add(cmbPeakDepth)
    XtraScrollableControl30.Controls.Add(cmbCollarBandWidth)
    XtraScrollableControl30.Controls.Add(cmbNotchPoint)
    XtraScrollableControl30.Controls.Add(chkCollarBand)
    XtraScrollableControl30.Controls.Add(cmbLapelAngle)
    XtraScrollableControl30.Controls.Add(LabelControl16)
    XtraScrollableControl30.Controls.Add(LabelControl17)
    XtraScrollableControl30.Controls.Add(cmbLapelWidth)
    XtraScrollableControl30.Controls.Add(cmbCollar)
    XtraScrollableControl30.Controls.Add(cmbNotchAngle)
    XtraScrollableControl30.Controls.Add(LabelControl26)
    XtraScrollableControl30.Controls.Add(LabelControl24)
    XtraScrollableControl30.Controls.Add(cmbNotchDepth)
    XtraScrollableControl30.Controls.Add(LabelControl18)
    XtraScrollableControl30.Controls.Add(LabelControl22)
    XtraScrollableControl30.Controls.Add(LabelControl19)
    XtraScrollableControl30.Controls.Add(LabelControl23)
    XtraScrollableControl30.Controls.Add(LabelControl20)
    XtraScrollableControl30.Controls.Add(cmbCollarSpread)
    XtraScrollableControl30.Controls.Add(LabelControl21)
    XtraScrollableControl30.Controls.Add(cmbCollarPoints)
    XtraScrollableControl30.Controls.Add(LabelControl15)
    XtraScrollableControl30.Controls.Add(LabelControl51)
    XtraScrollableControl30.Controls.Add(LabelControl52)
    XtraScrollableControl30.Controls.Add(cmbNotchWidth)
    XtraScrollableControl30.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl30.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    XtraScrollableControl30.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl30.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl30.Name = "XtraScrollableControl30"
    XtraScrollableControl30.Size = New System.Drawing.Size(218, 516)
    XtraScrollableControl30.TabIndex = 0
    LabelControl53.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl53.Appearance.Options.UseFont = True
    LabelControl53.Appearance.Options.UseTextOptions = True
    LabelControl53.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
    LabelControl53.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    LabelControl53.Location = New System.Drawing.Point(15, 92)
    LabelControl53.Name = "LabelControl53"
    LabelControl53.Size = New System.Drawing.Size(110, 37)
    LabelControl53.TabIndex = 44
    LabelControl53.Text = "Collar Width at Center Back:"
    LabelControl63.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl63.Appearance.Options.UseFont = True
    LabelControl63.Location = New System.Drawing.Point(15, 226)
    LabelControl63.Name = "LabelControl63"
    LabelControl63.Size = New System.Drawing.Size(89, 16)
    LabelControl63.TabIndex = 45
    LabelControl63.Text = "Height at CB:"
    LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl75.Appearance.Options.UseFont = True
    LabelControl75.Location = New System.Drawing.Point(16, 197)
    LabelControl75.Name = "LabelControl75"
    LabelControl75.Size = New System.Drawing.Size(85, 16)
    LabelControl75.TabIndex = 46
    LabelControl75.Text = "Width at CB:"
    cmbCollarBandHeight.Enabled = False
    cmbCollarBandHeight.Location = New System.Drawing.Point(131, 222)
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
    cmbPeakDepth.Location = New System.Drawing.Point(131, 480)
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
    cmbCollarBandWidth.Location = New System.Drawing.Point(131, 193)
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
    cmbNotchPoint.Location = New System.Drawing.Point(131, 368)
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
    chkCollarBand.Location = New System.Drawing.Point(19, 164)
    chkCollarBand.Name = "chkCollarBand"
    chkCollarBand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    chkCollarBand.Properties.Appearance.Options.UseFont = True
    chkCollarBand.Properties.Caption = "Collar Band"
    chkCollarBand.Size = New System.Drawing.Size(136, 20)
    chkCollarBand.TabIndex = 30
    cmbLapelAngle.Location = New System.Drawing.Point(131, 452)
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
    LabelControl16.Appearance.BackColor = System.Drawing.Color.Gainsboro
    LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl16.Appearance.Options.UseBackColor = True
    LabelControl16.Appearance.Options.UseFont = True
    LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    LabelControl16.Location = New System.Drawing.Point(37, 147)
    LabelControl16.Name = "LabelControl16"
    LabelControl16.Size = New System.Drawing.Size(140, 2)
    LabelControl16.TabIndex = 29
    LabelControl17.Appearance.BackColor = System.Drawing.Color.Gainsboro
    LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl17.Appearance.Options.UseBackColor = True
    LabelControl17.Appearance.Options.UseFont = True
    LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    LabelControl17.Location = New System.Drawing.Point(34, 408)
    LabelControl17.Name = "LabelControl17"
    LabelControl17.Size = New System.Drawing.Size(140, 2)
    LabelControl17.TabIndex = 29
    cmbLapelWidth.Location = New System.Drawing.Point(131, 424)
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
    cmbCollar.Location = New System.Drawing.Point(131, 101)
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
    cmbNotchAngle.Location = New System.Drawing.Point(131, 341)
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
    LabelControl26.Location = New System.Drawing.Point(34, 79)
    LabelControl26.Name = "LabelControl26"
    LabelControl26.Size = New System.Drawing.Size(140, 2)
    LabelControl26.TabIndex = 23
    LabelControl24.Appearance.BackColor = System.Drawing.Color.Gainsboro
    LabelControl24.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl24.Appearance.Options.UseBackColor = True
    LabelControl24.Appearance.Options.UseFont = True
    LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    LabelControl24.Location = New System.Drawing.Point(34, 269)
    LabelControl24.Name = "LabelControl24"
    LabelControl24.Size = New System.Drawing.Size(140, 2)
    LabelControl24.TabIndex = 17
    cmbNotchDepth.Location = New System.Drawing.Point(131, 314)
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
    LabelControl18.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl18.Appearance.Options.UseFont = True
    LabelControl18.Location = New System.Drawing.Point(21, 483)
    LabelControl18.Name = "LabelControl18"
    LabelControl18.Size = New System.Drawing.Size(81, 16)
    LabelControl18.TabIndex = 29
    LabelControl18.Text = "Peak Depth:"
    LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl22.Appearance.Options.UseFont = True
    LabelControl22.Location = New System.Drawing.Point(19, 13)
    LabelControl22.Name = "LabelControl22"
    LabelControl22.Size = New System.Drawing.Size(87, 16)
    LabelControl22.TabIndex = 21
    LabelControl22.Text = "Collar Points:"
    LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl19.Appearance.Options.UseFont = True
    LabelControl19.Location = New System.Drawing.Point(21, 371)
    LabelControl19.Name = "LabelControl19"
    LabelControl19.Size = New System.Drawing.Size(80, 16)
    LabelControl19.TabIndex = 28
    LabelControl19.Text = "Collar Point:"
    LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl23.Appearance.Options.UseFont = True
    LabelControl23.Location = New System.Drawing.Point(19, 40)
    LabelControl23.Name = "LabelControl23"
    LabelControl23.Size = New System.Drawing.Size(93, 16)
    LabelControl23.TabIndex = 20
    LabelControl23.Text = "Collar Spread:"
    LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl20.Appearance.Options.UseFont = True
    LabelControl20.Location = New System.Drawing.Point(21, 455)
    LabelControl20.Name = "LabelControl20"
    LabelControl20.Size = New System.Drawing.Size(81, 16)
    LabelControl20.TabIndex = 27
    LabelControl20.Text = "Lapel Angle:"
    cmbCollarSpread.Location = New System.Drawing.Point(131, 37)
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
    LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl21.Appearance.Options.UseFont = True
    LabelControl21.Location = New System.Drawing.Point(21, 427)
    LabelControl21.Name = "LabelControl21"
    LabelControl21.Size = New System.Drawing.Size(83, 16)
    LabelControl21.TabIndex = 26
    LabelControl21.Text = "Lapel Width:"
    cmbCollarPoints.Location = New System.Drawing.Point(131, 11)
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
    LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl15.Appearance.Options.UseFont = True
    LabelControl15.Location = New System.Drawing.Point(21, 344)
    LabelControl15.Name = "LabelControl15"
    LabelControl15.Size = New System.Drawing.Size(86, 16)
    LabelControl15.TabIndex = 25
    LabelControl15.Text = "Notch Angle:"
    LabelControl51.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl51.Appearance.Options.UseFont = True
    LabelControl51.Location = New System.Drawing.Point(20, 317)
    LabelControl51.Name = "LabelControl51"
    LabelControl51.Size = New System.Drawing.Size(89, 16)
    LabelControl51.TabIndex = 24
    LabelControl51.Text = "Notch Depth:"
    LabelControl52.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl52.Appearance.Options.UseFont = True
    LabelControl52.Location = New System.Drawing.Point(20, 289)
    LabelControl52.Name = "LabelControl52"
    LabelControl52.Size = New System.Drawing.Size(88, 16)
    LabelControl52.TabIndex = 23
    LabelControl52.Text = "Notch Width:"
    cmbNotchWidth.Location = New System.Drawing.Point(131, 286)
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
    GroupControl3.Appearance.BackColor = System.Drawing.Color.White
    GroupControl3.Appearance.Options.UseBackColor = True
    GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl3.AppearanceCaption.Options.UseFont = True
    GroupControl3.Controls.Add(XtraScrollableControl56)
    GroupControl3.Location = New System.Drawing.Point(214, 325)
    GroupControl3.Name = "GroupControl3"
    GroupControl3.Size = New System.Drawing.Size(115, 95)
    GroupControl3.TabIndex = 58
    GroupControl3.Text = "Lapel Shape"
    XtraScrollableControl56.Appearance.BackColor = System.Drawing.Color.White
    XtraScrollableControl56.Appearance.Options.UseBackColor = True
    XtraScrollableControl56.Controls.Add(optLapelShape2)
    XtraScrollableControl56.Controls.Add(optLapelShape1)
    XtraScrollableControl56.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl56.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl56.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl56.Name = "XtraScrollableControl56"
    XtraScrollableControl56.Size = New System.Drawing.Size(111, 70)
    XtraScrollableControl56.TabIndex = 0
    optLapelShape2.Location = New System.Drawing.Point(12, 33)
    optLapelShape2.Name = "optLapelShape2"
    optLapelShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optLapelShape2.Properties.Appearance.Options.UseFont = True
    optLapelShape2.Properties.Caption = "Clover"
    optLapelShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optLapelShape2.Properties.RadioGroupIndex = 1
    optLapelShape2.Size = New System.Drawing.Size(88, 20)
    optLapelShape2.TabIndex = 1
    optLapelShape2.TabStop = False
    optLapelShape2.Tag = "2"
    optLapelShape1.EditValue = True
    optLapelShape1.Location = New System.Drawing.Point(12, 9)
    optLapelShape1.Name = "optLapelShape1"
    optLapelShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optLapelShape1.Properties.Appearance.Options.UseFont = True
    optLapelShape1.Properties.Caption = "Straight"
    optLapelShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optLapelShape1.Properties.RadioGroupIndex = 1
    optLapelShape1.Size = New System.Drawing.Size(88, 20)
    optLapelShape1.TabIndex = 0
    optLapelShape1.Tag = "1"
    GroupControl5.Appearance.BackColor = System.Drawing.Color.White
    GroupControl5.Appearance.Options.UseBackColor = True
    GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl5.AppearanceCaption.Options.UseFont = True
    GroupControl5.Controls.Add(XtraScrollableControl13)
    GroupControl5.Location = New System.Drawing.Point(214, 189)
    GroupControl5.Name = "GroupControl5"
    GroupControl5.Size = New System.Drawing.Size(115, 126)
    GroupControl5.TabIndex = 57
    GroupControl5.Tag = "1"
    GroupControl5.Text = "Lapel Style"
    XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
    XtraScrollableControl13.Appearance.Options.UseBackColor = True
    XtraScrollableControl13.Controls.Add(optLapel3)
    XtraScrollableControl13.Controls.Add(optLapel2)
    XtraScrollableControl13.Controls.Add(optLapel1)
    XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl13.Name = "XtraScrollableControl13"
    XtraScrollableControl13.Size = New System.Drawing.Size(111, 101)
    XtraScrollableControl13.TabIndex = 0
    optLapel3.Enabled = False
    optLapel3.Location = New System.Drawing.Point(10, 63)
    optLapel3.Name = "optLapel3"
    optLapel3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optLapel3.Properties.Appearance.Options.UseFont = True
    optLapel3.Properties.Caption = "Squared"
    optLapel3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optLapel3.Properties.RadioGroupIndex = 1
    optLapel3.Size = New System.Drawing.Size(101, 20)
    optLapel3.TabIndex = 1
    optLapel3.TabStop = False
    optLapel3.Tag = "3"
    optLapel2.Enabled = False
    optLapel2.Location = New System.Drawing.Point(9, 33)
    optLapel2.Name = "optLapel2"
    optLapel2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optLapel2.Properties.Appearance.Options.UseFont = True
    optLapel2.Properties.Caption = "Peaked"
    optLapel2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optLapel2.Properties.RadioGroupIndex = 1
    optLapel2.Size = New System.Drawing.Size(102, 20)
    optLapel2.TabIndex = 1
    optLapel2.TabStop = False
    optLapel2.Tag = "2"
    optLapel1.EditValue = True
    optLapel1.Enabled = False
    optLapel1.Location = New System.Drawing.Point(10, 3)
    optLapel1.Name = "optLapel1"
    optLapel1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optLapel1.Properties.Appearance.Options.UseFont = True
    optLapel1.Properties.Caption = "Traditional"
    optLapel1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optLapel1.Properties.RadioGroupIndex = 1
    optLapel1.Size = New System.Drawing.Size(101, 20)
    optLapel1.TabIndex = 0
    optLapel1.Tag = "1"
    grpCollarStyle.Appearance.BackColor = System.Drawing.Color.White
    grpCollarStyle.Appearance.Options.UseBackColor = True
    grpCollarStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    grpCollarStyle.AppearanceCaption.Options.UseFont = True
    grpCollarStyle.Controls.Add(XtraScrollableControl31)
    grpCollarStyle.Location = New System.Drawing.Point(347, 287)
    grpCollarStyle.Name = "grpCollarStyle"
    grpCollarStyle.Size = New System.Drawing.Size(126, 88)
    grpCollarStyle.TabIndex = 56
    grpCollarStyle.Text = "Style Line"
    XtraScrollableControl31.Appearance.BackColor = System.Drawing.Color.White
    XtraScrollableControl31.Appearance.Options.UseBackColor = True
    XtraScrollableControl31.Controls.Add(optCollarLine1)
    XtraScrollableControl31.Controls.Add(optCollarLine2)
    XtraScrollableControl31.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl31.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl31.Name = "XtraScrollableControl31"
    XtraScrollableControl31.Size = New System.Drawing.Size(122, 63)
    XtraScrollableControl31.TabIndex = 0
    optCollarLine1.EditValue = True
    optCollarLine1.Enabled = False
    optCollarLine1.Location = New System.Drawing.Point(8, 4)
    optCollarLine1.Name = "optCollarLine1"
    optCollarLine1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optCollarLine1.Properties.Appearance.Options.UseFont = True
    optCollarLine1.Properties.Caption = "Straight"
    optCollarLine1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optCollarLine1.Properties.RadioGroupIndex = 1
    optCollarLine1.Size = New System.Drawing.Size(105, 20)
    optCollarLine1.TabIndex = 22
    optCollarLine1.Tag = "1"
    optCollarLine2.Enabled = False
    optCollarLine2.Location = New System.Drawing.Point(8, 34)
    optCollarLine2.Name = "optCollarLine2"
    optCollarLine2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optCollarLine2.Properties.Appearance.Options.UseFont = True
    optCollarLine2.Properties.Caption = "Curved"
    optCollarLine2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optCollarLine2.Properties.RadioGroupIndex = 1
    optCollarLine2.Size = New System.Drawing.Size(105, 20)
    optCollarLine2.TabIndex = 0
    optCollarLine2.TabStop = False
    optCollarLine2.Tag = "2"
    grpCollarRoll.Appearance.BackColor = System.Drawing.Color.White
    grpCollarRoll.Appearance.Options.UseBackColor = True
    grpCollarRoll.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    grpCollarRoll.AppearanceCaption.Options.UseFont = True
    grpCollarRoll.Controls.Add(XtraScrollableControl29)
    grpCollarRoll.Location = New System.Drawing.Point(214, 16)
    grpCollarRoll.Name = "grpCollarRoll"
    grpCollarRoll.Size = New System.Drawing.Size(115, 165)
    grpCollarRoll.TabIndex = 55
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
    XtraScrollableControl29.Size = New System.Drawing.Size(111, 140)
    XtraScrollableControl29.TabIndex = 0
    optRollType4.Enabled = False
    optRollType4.Location = New System.Drawing.Point(10, 102)
    optRollType4.Name = "optRollType4"
    optRollType4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optRollType4.Properties.Appearance.Options.UseFont = True
    optRollType4.Properties.Caption = "Flat"
    optRollType4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optRollType4.Properties.RadioGroupIndex = 1
    optRollType4.Size = New System.Drawing.Size(90, 20)
    optRollType4.TabIndex = 6
    optRollType4.TabStop = False
    optRollType4.Tag = "4"
    optRollType3.EditValue = True
    optRollType3.Enabled = False
    optRollType3.Location = New System.Drawing.Point(10, 70)
    optRollType3.Name = "optRollType3"
    optRollType3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optRollType3.Properties.Appearance.Options.UseFont = True
    optRollType3.Properties.Caption = "Roll"
    optRollType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optRollType3.Properties.RadioGroupIndex = 1
    optRollType3.Size = New System.Drawing.Size(90, 20)
    optRollType3.TabIndex = 2
    optRollType3.Tag = "3"
    optRollType2.Enabled = False
    optRollType2.Location = New System.Drawing.Point(10, 38)
    optRollType2.Name = "optRollType2"
    optRollType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optRollType2.Properties.Appearance.Options.UseFont = True
    optRollType2.Properties.Caption = "Stand"
    optRollType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optRollType2.Properties.RadioGroupIndex = 1
    optRollType2.Size = New System.Drawing.Size(90, 20)
    optRollType2.TabIndex = 1
    optRollType2.TabStop = False
    optRollType2.Tag = "2"
    optRollType1.Enabled = False
    optRollType1.Location = New System.Drawing.Point(10, 6)
    optRollType1.Name = "optRollType1"
    optRollType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    optRollType1.Properties.Appearance.Options.UseFont = True
    optRollType1.Properties.Caption = "Built Up"
    optRollType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    optRollType1.Properties.RadioGroupIndex = 1
    optRollType1.Size = New System.Drawing.Size(90, 20)
    optRollType1.TabIndex = 0
    optRollType1.TabStop = False
    optRollType1.Tag = "1"
    grpCollarShawlNotch.Appearance.BackColor = System.Drawing.Color.White
    grpCollarShawlNotch.Appearance.Options.UseBackColor = True
    grpCollarShawlNotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    grpCollarShawlNotch.AppearanceCaption.Options.UseFont = True
    grpCollarShawlNotch.Controls.Add(XtraScrollableControl26)
    grpCollarShawlNotch.Location = New System.Drawing.Point(347, 16)
    grpCollarShawlNotch.Name = "grpCollarShawlNotch"
    End Sub

End Class
